// The Tiny Encryption Algorithm (TEA, 32 cycles) for the stand-ins' challenge-response login: the
// device sends a challenge of two 32-bit words, the client answers it encrypted with the shared key
// (four 32-bit words, written as four hex words separated by colons).
using System;
using System.Globalization;

namespace ComStandIn
{
    internal static class Tea
    {
        // The key of "01234567:89ABCDEF:...", or null when the text is no such key
        public static uint[] ParseKey(string text)
        {
            string[] words = (text ?? "").Split(':');
            var key = new uint[4];
            if (words.Length != 4) return null;
            for (int i = 0; i < 4; i++)
                if (!uint.TryParse(words[i].Trim(), NumberStyles.HexNumber, CultureInfo.InvariantCulture, out key[i])) return null;
            return key;
        }

        // "v0 v1" in hex, encrypted with the key
        public static string Encrypt(string challenge, uint[] key)
        {
            string[] words = challenge.Split(' ');
            uint v0 = uint.Parse(words[0], NumberStyles.HexNumber), v1 = uint.Parse(words[1], NumberStyles.HexNumber), sum = 0;
            for (int i = 0; i < 32; i++)
            {
                sum += 0x9E3779B9;
                v0 += ((v1 << 4) + key[0]) ^ (v1 + sum) ^ ((v1 >> 5) + key[1]);
                v1 += ((v0 << 4) + key[2]) ^ (v0 + sum) ^ ((v0 >> 5) + key[3]);
            }
            return v0.ToString("X8") + " " + v1.ToString("X8");
        }

        public static string Challenge()
        {
            var random = new Random();
            return ((uint)random.Next()).ToString("X8") + " " + ((uint)random.Next()).ToString("X8");
        }
    }
}
