// Bytes as hex text, as the stand-ins' line protocols carry them ("DATA 48656C6C6F").
using System;
using System.Linq;

namespace ComStandIn
{
    internal static class Hex
    {
        public static string Encode(byte[] data)
        {
            return BitConverter.ToString(data).Replace("-", "");
        }

        public static byte[] Decode(string hex)
        {
            return Enumerable.Range(0, hex.Length / 2).Select(i => Convert.ToByte(hex.Substring(2 * i, 2), 16)).ToArray();
        }
    }
}
