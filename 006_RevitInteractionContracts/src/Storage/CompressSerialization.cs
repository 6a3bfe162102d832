/*
 * Stores objects as gzip-compressed BinaryFormatter data. Write replaces a file, Append adds
 * another compressed object after the existing content, and Read restores one object from a byte
 * array. Every type in the object graph must be marked Serializable.
 */
using System.IO;
using System.IO.Compression;
using System.Runtime.Serialization.Formatters.Binary;

namespace RevitInteractionContracts.Storage
{
    public static class CompressSerialization
    {
        public static void Write(string path, object obj)
        {
            var binaryFormatter = new BinaryFormatter();
            var sw = new StreamWriter(path);
            var zip = new GZipStream(sw.BaseStream, CompressionMode.Compress);
            binaryFormatter.Serialize(zip, obj);
            // Closing the gzip stream flushes the last compressed block and also closes the file
            // stream beneath it.
            zip.Close();
        }

        public static void Append(string path, object obj)
        {
            var binaryFormatter = new BinaryFormatter();
            var sw = new StreamWriter(path, append: true);
            var zip = new GZipStream(sw.BaseStream, CompressionMode.Compress);
            binaryFormatter.Serialize(zip, obj);
            zip.Close();
        }

        public static T Read<T>(this byte[] data)//uses byte[] as argument
        {
            var ms = new MemoryStream(data);
            using (var zip = new GZipStream(ms, CompressionMode.Decompress))
            {
                var binaryFormatter = new BinaryFormatter();
                ms.Position = 0;
                // The cast throws InvalidCastException if the stored object is not a T.
                return (T)binaryFormatter.Deserialize(zip);
            }
        }
    }
}
