using System;
using System.Runtime.CompilerServices;
using Microsoft.JScript;
using Microsoft.JScript.Vsa;

/// <summary>
/// Marked as a compiler global scope so the JScript runtime treats this class as a script global
/// scope; the System.Reflection import and the Melsabex package are set up through it.
/// </summary>
[CompilerGlobalScope()]
public class ReflectionScope : GlobalScope
{
	public ReflectionScope(GlobalScope _parentObject) : base(_parentObject, _parentObject.engine) { }
	public Object ImportReflection()
	{
		Import.JScriptImport("System.Reflection", engine);
		Package.JScriptPackage("Melsabex", engine);
		return null;
	}
}

namespace Melsabex
{
	[Serializable]
	public class JScript : Microsoft.JScript.INeedEngine
	{
		//	Escape a URI for sending as HTTP URI
		public static string Escape (String str) { return Microsoft.JScript.GlobalObject.escape(str); }

		//	Unescape data from HTTP URI
		public static string UnEscape (String str) { return Microsoft.JScript.GlobalObject.unescape(str); }


		/// <summary>
		/// Not serialized, so a deserialized instance starts with no engine and creates one on
		/// demand.
		/// </summary>
		[NonSerialized()]
		private VsaEngine _engine = null;
	
		VsaEngine Microsoft.JScript.INeedEngine.GetEngine()
		{
			// The engine is created lazily on first request and cached; a null passed to SetEngine
			// makes the next call create a new one.
			if (null == _engine)
				_engine = VsaEngine.CreateEngineWithType(typeof(JScript).TypeHandle);
				return _engine;
		}

		void Microsoft.JScript.INeedEngine.SetEngine(VsaEngine e)
		{
			_engine = e;
		}
	}
}
