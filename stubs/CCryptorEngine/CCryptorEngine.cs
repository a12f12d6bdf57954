// Stands in for the encryption library Encriptar_DesEncriptar (CCryptorEngine) that the residential site
// uses for its passwords: a reversible AES cipher with a fixed key, so that the same text always gives the
// same cipher text (the site compares cipher texts) and the API stores only cipher texts.
using System;
using System.Security.Cryptography;
using System.Text;

namespace Encriptar_DesEncriptar
{
    public class CCryptorEngine
    {
        static readonly byte[] key = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("Encriptar_DesEncriptar.CCryptorEngine"));
        static readonly byte[] iv = MD5.Create().ComputeHash(key);

        public string Encriptar(string texto)
        {
            byte[] datos = Encoding.UTF8.GetBytes(texto);
            using (Aes aes = Aes.Create())
            using (ICryptoTransform cifrador = aes.CreateEncryptor(key, iv))
                return Convert.ToBase64String(cifrador.TransformFinalBlock(datos, 0, datos.Length));
        }

        public string Desencriptar(string texto)
        {
            byte[] datos = Convert.FromBase64String(texto);
            using (Aes aes = Aes.Create())
            using (ICryptoTransform descifrador = aes.CreateDecryptor(key, iv))
                return Encoding.UTF8.GetString(descifrador.TransformFinalBlock(datos, 0, datos.Length));
        }
    }
}
