// Stand-in for DevelopDotNet.Compression (a zlib wrapper): ZCompressor and CompressionLevel.
// Produces and reads zlib streams (RFC 1950: 2-byte header, deflate data, Adler-32)
// over the framework's DeflateStream.
using System;
using System.IO;
using System.IO.Compression;

namespace DevelopDotNet.Compression
{
    public enum CompressionLevel
    {
        Default = -1,
        NoCompression = 0,
        BestSpeed = 1,
        BestCompression = 9
    }

    public static class ZCompressor
    {
        public static byte[] Compress(byte[] data, CompressionLevel level)
        {
            int lvl = (int)level;
            if (lvl < 0 || lvl > 9)
                lvl = 6;
            int flevel = lvl < 2 ? 0 : lvl < 6 ? 1 : lvl == 6 ? 2 : 3;
            int cmf = 0x78;
            int flg = flevel << 6;
            flg += 31 - ((cmf * 256 + flg) % 31);
            MemoryStream output = new MemoryStream();
            output.WriteByte((byte)cmf);
            output.WriteByte((byte)flg);
            System.IO.Compression.CompressionLevel dotnetLevel = lvl == 0
                ? System.IO.Compression.CompressionLevel.NoCompression
                : lvl <= 3 ? System.IO.Compression.CompressionLevel.Fastest
                : System.IO.Compression.CompressionLevel.Optimal;
            using (DeflateStream deflate = new DeflateStream(output, dotnetLevel, true))
                deflate.Write(data, 0, data.Length);
            uint adler = Adler32(data, data.Length);
            output.WriteByte((byte)(adler >> 24));
            output.WriteByte((byte)(adler >> 16));
            output.WriteByte((byte)(adler >> 8));
            output.WriteByte((byte)adler);
            return output.ToArray();
        }

        public static byte[] Uncompress(byte[] data)
        {
            if (data.Length < 2 || (data[0] & 0x0F) != 8 || ((data[0] << 8) | data[1]) % 31 != 0)
                throw new InvalidDataException("Not a zlib stream.");
            if ((data[1] & 0x20) != 0)
                throw new InvalidDataException("zlib preset dictionaries are not supported.");
            MemoryStream output = new MemoryStream();
            using (DeflateStream inflate = new DeflateStream(new MemoryStream(data, 2, data.Length - 2), CompressionMode.Decompress))
                inflate.CopyTo(output);
            byte[] result = output.ToArray();
            if (data.Length >= 6)
            {
                int p = data.Length - 4;
                uint stored = ((uint)data[p] << 24) | ((uint)data[p + 1] << 16) | ((uint)data[p + 2] << 8) | data[p + 3];
                if (stored != Adler32(result, result.Length))
                    throw new InvalidDataException("zlib Adler-32 checksum mismatch.");
            }
            return result;
        }

        private static uint Adler32(byte[] data, int count)
        {
            uint a = 1, b = 0;
            for (int i = 0; i < count; i++)
            {
                a = (a + data[i]) % 65521;
                b = (b + a) % 65521;
            }
            return (b << 16) | a;
        }
    }
}
