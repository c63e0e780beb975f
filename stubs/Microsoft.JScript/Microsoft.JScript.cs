// Stand-in for the framework's Microsoft.JScript, which Mono lacks at run time.
// It holds only the members part 002 calls; escape/unescape follow JavaScript's escape()/unescape().
using System;
using System.Text;

namespace Microsoft.JScript
{
	public static class GlobalObject
	{
		const string Unescaped = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789@*_+-./";

		public static string escape(string str)
		{
			StringBuilder sb = new StringBuilder(str.Length);
			foreach (char c in str)
			{
				if (Unescaped.IndexOf(c) >= 0) sb.Append(c);
				else if (c < 256) sb.Append('%').Append(((int)c).ToString("X2"));
				else sb.Append("%u").Append(((int)c).ToString("X4"));
			}
			return sb.ToString();
		}

		public static string unescape(string str)
		{
			StringBuilder sb = new StringBuilder(str.Length);
			for (int i = 0; i < str.Length; i++)
			{
				char c = str[i];
				if (c == '%')
				{
					if (i + 5 < str.Length && str[i + 1] == 'u' && IsHex(str, i + 2, 4))
					{
						sb.Append((char)Convert.ToInt32(str.Substring(i + 2, 4), 16));
						i += 5;
						continue;
					}
					if (i + 2 < str.Length && IsHex(str, i + 1, 2))
					{
						sb.Append((char)Convert.ToInt32(str.Substring(i + 1, 2), 16));
						i += 2;
						continue;
					}
				}
				sb.Append(c);
			}
			return sb.ToString();
		}

		static bool IsHex(string s, int start, int count)
		{
			for (int i = start; i < start + count; i++)
				if (Uri.IsHexDigit(s[i]) == false) return false;
			return true;
		}
	}

	public interface INeedEngine
	{
		Vsa.VsaEngine GetEngine();
		void SetEngine(Vsa.VsaEngine engine);
	}

	public class GlobalScope
	{
		public Vsa.VsaEngine engine;

		public GlobalScope(GlobalScope parent, Vsa.VsaEngine engine) { this.engine = engine; }
	}

	public static class Import
	{
		/// <summary>
		/// Empty in this stub, unlike the framework's Import.JScriptImport, which brings the named
		/// namespace into the engine's scope, so an import has no effect here.
		/// </summary>
		public static void JScriptImport(string name, Vsa.VsaEngine engine) { }
	}

	public static class Package
	{
		public static void JScriptPackage(string name, Vsa.VsaEngine engine) { }
	}
}

namespace Microsoft.JScript.Vsa
{
	public class VsaEngine
	{
		public static VsaEngine CreateEngineWithType(RuntimeTypeHandle callingTypeHandle) { return new VsaEngine(); }
	}
}
