using System;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// The publisher's encoding of the embedded library resources and of user.inf. Decoding is not
    /// part of this program: callers end in their own error path.
    /// </summary>
    public static class EncDec
    {
        public static string TextEncryptDecrypt(string text)
        {
            throw new NotSupportedException("Şifreli içerik açılamıyor.");
        }

        public static byte[] ByteEncryptDecrypt(byte[] data)
        {
            throw new NotSupportedException("Şifreli içerik açılamıyor.");
        }
    }
}
