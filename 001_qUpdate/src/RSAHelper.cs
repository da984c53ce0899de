/*
 * Keeps one shared RSA provider that callers load with a key, as RSAParameters or XML, and then
 * use to check a package's SHA-256 signature.
 */
namespace qUpdate
{
    using System.Security.Cryptography;

    public static class RSAHelper
    {
        /// <summary>
        /// Imported keys are not stored in a key container, and every later check uses the last key
        /// imported.
        /// </summary>
        public static RSACryptoServiceProvider rsaProvider = new RSACryptoServiceProvider()
        {
            PersistKeyInCsp = false
        };

        public static bool VerifyPackage(byte[] data, byte[] signature)
        {
            return rsaProvider.VerifyData(data, new SHA256CryptoServiceProvider(), signature);
        }

        public static void ImportParameters(RSAParameters keyParams)
        {
            rsaProvider.ImportParameters(keyParams);
        }

        public static void ImportKey(string xmlString)
        {
            rsaProvider.FromXmlString(xmlString);
        }
    }
}
