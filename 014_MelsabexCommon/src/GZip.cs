/*
 * Compresses and decompresses whole byte arrays in memory with the gzip format, using a
 * MemoryStream as the backing store for a GZipStream in each direction.
 */
using System.IO;
using System.IO.Compression;

namespace Melsabex.Common
{
    public class GZip
    {
        public static byte[] Compress(byte[] data)
        {
            using (MemoryStream ms = new MemoryStream())
            {
                // leaveOpen true keeps ms usable after gs closes; closing gs first flushes the
                // gzip trailer, so ToArray returns the complete stream.
                using (GZipStream gs = new GZipStream(ms, CompressionMode.Compress, true))
                {
                    gs.Write(data, 0, data.Length);
                    gs.Close();
                }

                return ms.ToArray();
            }
        }

        public static byte[] Decompress(byte[] data)
        {
            using (MemoryStream ms = new MemoryStream())
            {
                ms.Write(data, 0, data.Length);

                // Writing left the position at the end, so it is rewound before the GZipStream
                // reads; invalid gzip data throws InvalidDataException.
                ms.Position = 0;

                using (GZipStream gs = new GZipStream(ms, CompressionMode.Decompress, true))
                {
                    using (MemoryStream decompressed = new MemoryStream())
                    {
                        // Reads in 64-byte chunks until Read returns 0 at the end of the data.
                        byte[] buffer = new byte[64];
                        int numRead = -1;
                        numRead = gs.Read(buffer, 0, buffer.Length);
                        while (numRead > 0)
                        {
                            decompressed.Write(buffer, 0, numRead);
                            numRead = gs.Read(buffer, 0, buffer.Length);
                        }

                        gs.Close();

                        return decompressed.ToArray();
                    }
                }
            }
        }
    }
}
