// Stand-in for the outside encryption library's Encryption.Symmetric and Encryption.Data: real symmetric
// encryption (Rijndael, CBC, PKCS7) on System.Security.Cryptography. The key is the caller's Data, cut or
// zero-padded to a legal key size; the IV is a fixed default (padded to the block size) or a random one.
using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace Encryption
{
    public class Symmetric
    {
        public enum Provider { Rijndael = 2 }

        const string DefaultInitializationVector = "%1Az=-@qT";
        readonly SymmetricAlgorithm _crypto;
        Data _key, _iv;

        public Symmetric(Provider provider, bool useDefaultInitializationVector = true)
        {
            _crypto = new RijndaelManaged();
            var iv = useDefaultInitializationVector ? new Data(DefaultInitializationVector) : new Data(RandomBytes(_crypto.BlockSize / 8));
            iv.MinBytes = iv.MaxBytes = _crypto.BlockSize / 8;
            _iv = iv;
        }

        Data Key(Data key)
        {
            KeySizes sizes = _crypto.LegalKeySizes[0];
            key.MaxBytes = sizes.MaxSize / 8; key.MinBytes = sizes.MinSize / 8; key.StepBytes = sizes.SkipSize / 8;
            if (key.IsEmpty) throw new CryptographicException("No key was provided.");
            return key;
        }

        static byte[] RandomBytes(int n)
        {
            var b = new byte[n];
            using (var rng = RandomNumberGenerator.Create()) rng.GetBytes(b);
            return b;
        }

        public Data Encrypt(Data d, Data key)
        {
            byte[] k = Key(key).Bytes, plain = d.Bytes;
            using (var ms = new MemoryStream())
            {
                using (var cs = new CryptoStream(ms, _crypto.CreateEncryptor(k, _iv.Bytes), CryptoStreamMode.Write))
                    cs.Write(plain, 0, plain.Length);
                return new Data(ms.ToArray());
            }
        }

        /// <summary>Decrypts with the given key; throws CryptographicException when key or data don't fit.</summary>
        public Data Decrypt(Data encryptedData, Data key)
        {
            byte[] k = Key(key).Bytes, enc = encryptedData.Bytes;
            try
            {
                using (var cs = new CryptoStream(new MemoryStream(enc), _crypto.CreateDecryptor(k, _iv.Bytes), CryptoStreamMode.Read))
                using (var plain = new MemoryStream())
                {
                    cs.CopyTo(plain);
                    return new Data(plain.ToArray());
                }
            }
            catch (CryptographicException ex)
            {
                throw new CryptographicException("Unable to decrypt data. The provided key may be invalid.", ex);
            }
        }
    }

    /// <summary>Bytes with a text (Windows-1252) and a base64 view.</summary>
    public class Data
    {
        static readonly Encoding Encoding = Encoding.GetEncoding("Windows-1252");
        byte[] _b = new byte[0];
        internal int MaxBytes, MinBytes, StepBytes;

        public Data() { }
        internal Data(byte[] b) { _b = b ?? new byte[0]; }
        public Data(string s) { Text = s; }

        internal bool IsEmpty => _b.Length == 0;

        /// <summary>The bytes, cut to MaxBytes, zero-padded to MinBytes and then to a whole StepBytes past it.</summary>
        internal byte[] Bytes
        {
            get
            {
                int n = _b.Length;
                if (MaxBytes > 0 && n > MaxBytes) n = MaxBytes;
                if (MinBytes > 0 && n < MinBytes) n = MinBytes;
                if (StepBytes > 0 && (n - MinBytes) % StepBytes != 0) n += StepBytes - (n - MinBytes) % StepBytes;
                if (n != _b.Length) Array.Resize(ref _b, n);
                return _b;
            }
            set { _b = value ?? new byte[0]; }
        }

        /// <summary>The bytes as text, one character a byte, so any bytes survive the trip through text.</summary>
        public string Text
        {
            get { return Encoding.GetString(_b); }
            set { _b = Encoding.GetBytes(value ?? ""); }
        }

        public string Base64
        {
            get { return Convert.ToBase64String(_b); }
            set { _b = Convert.FromBase64String(value); }
        }
    }
}
