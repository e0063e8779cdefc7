/*
 * Builds an RC4 key schedule in the constructor, then XORs data with a keystream drawn from that
 * permutation. Each Transform call restarts its counters at zero but reuses the permutation left
 * by earlier calls, so results depend on call order.
 */
namespace Obretec.PDFOneCreate
{
    internal class Rc4Cipher
    {
        byte[] SBoxInitial = new byte[256];
        byte[] SBoxFinal = new byte[256];

        public Rc4Cipher(byte[] key, int length)
        {
            int i;
            int j;
            int a;
            byte temp;

            if (length <= 0 || length > 256)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("gnekiplknpclfojlnoamhohmpnomemfnknmnaodognkoaobpbnipflppjmgalknacmebdnlb", 789292173))));

            byte[] x = new byte[256];

            // Repeats the key cyclically to fill 256 bytes; with a 5-byte key, x[5] is key[0]
            // again.
            for (a = 0, j = 0; a < 256; a++)
            {
                if (j == length)
                    j = 0;
                x[a] = key[j];
                j++;
            }
            for (i = 0; i < 256; i++)
            {
                SBoxInitial[i] = (byte)i;
            }
            // Swaps each slot with one picked by the running sum of permutation and key bytes mod
            // 256.
            for (j = 0, i = 0; i < 256; i++)
            {
                j = (j + SBoxInitial[i] + x[i]) % 256;
                temp = SBoxInitial[i];
                SBoxInitial[i] = SBoxInitial[j];
                SBoxInitial[j] = temp;
            }
            // SBoxInitial keeps the scheduled permutation; only SBoxFinal changes in Transform.
            SBoxInitial.CopyTo(SBoxFinal, 0);
        }

        public byte[] Transform(byte[] data, int len)
        {
            int i;
            int j;
            int k;
            int t;
            byte temp;
            // Holds data.Length bytes, but only the first len are filled; the rest stay zero.
            byte[] cipher = new byte[data.Length];

            for (i = 0, j = 0, t = 0, k = len; i < k; i++)
            {
                j = (j + 1) % 256;
                t = (t + SBoxFinal[j]) % 256;
                temp = SBoxFinal[j];
                SBoxFinal[j] = SBoxFinal[t];
                SBoxFinal[t] = temp;
                temp = (byte)((SBoxFinal[j] + SBoxFinal[t]) % 256);
                cipher[i] = (byte)(data[i] ^ SBoxFinal[temp]);
            }
            return cipher;
        }
    }
}
