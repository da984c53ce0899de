/*
 * Reads each of two embedded files into a new byte array on every property access; if a name does
 * not match a resource, GetManifestResourceStream returns null and CopyTo throws.
 */
namespace qUpdate.Properties
{
    using System.IO;

    // The two files embedded by qUpdate.csproj (EmbeddedResource with LogicalName), read out as byte[].
    internal class Resources
    {
        internal static byte[] install
        {
            get { return GetBytes("qUpdate.Resources.install.exe"); }
        }

        internal static byte[] Ionic_Zip
        {
            get { return GetBytes("qUpdate.Resources.Ionic.Zip.dll"); }
        }

        private static byte[] GetBytes(string name)
        {
            using (Stream stream = typeof(Resources).Assembly.GetManifestResourceStream(name))
            using (MemoryStream memory = new MemoryStream())
            {
                stream.CopyTo(memory);
                return memory.ToArray();
            }
        }
    }
}
