// The Tiny Encryption Algorithm (TEA, 32 cycles) for the stand-ins' challenge-response login: the
// device sends a challenge of two 32-bit words, the client answers it encrypted with the shared key
// (four 32-bit words, written as four hex words separated by colons). Both sides of the login:
// the device sends "READY", or "TEA v0 v1" and then "READY" or "DENIED" for the client's "AUTH w0 w1".
using System;
using System.Globalization;
using System.IO;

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

        // The client's side: true when logged in, false when the key is wrong or missing
        public static bool Login(StreamReader reader, StreamWriter writer, int tea, string keys)
        {
            string line = reader.ReadLine();
            if (line == "READY") return true;
            if (line == null || !line.StartsWith("TEA ")) throw new IOException("no answer to the login");
            uint[] key = ParseKey(keys);
            if (tea != 1 || key == null) return false;
            writer.WriteLine("AUTH " + Encrypt(line.Substring(4), key));
            return reader.ReadLine() == "READY";
        }

        // The device's side: true when the client may go on
        public static bool Answer(StreamReader reader, StreamWriter writer, uint[] key)
        {
            if (key == null)
            {
                writer.WriteLine("READY");
                return true;
            }
            string challenge = Challenge();
            writer.WriteLine("TEA " + challenge);
            bool passed = reader.ReadLine() == "AUTH " + Encrypt(challenge, key);
            writer.WriteLine(passed ? "READY" : "DENIED");
            return passed;
        }

        private static string Challenge()
        {
            var random = new Random();
            return ((uint)random.Next()).ToString("X8") + " " + ((uint)random.Next()).ToString("X8");
        }
    }
}
