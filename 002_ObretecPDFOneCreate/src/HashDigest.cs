/*
 * MD5 message digest as the standard security handler uses it: Update feeds the first count
 * bytes of a buffer, ComputeDigest returns the 16-byte digest of everything fed so far and starts
 * over, and ComputeHash digests the first count bytes of one buffer at once.
 */
using System;
using System.Security.Cryptography;

namespace Obretec.PDFOneCreate
{
	internal class HashDigest
	{
		private MD5 md5 = MD5.Create();

		internal void Update(byte[] data, uint count)
		{
			md5.TransformBlock(data, 0, (int)count, null, 0);
		}

		internal byte[] ComputeDigest()
		{
			md5.TransformFinalBlock(new byte[0], 0, 0);
			byte[] digest = md5.Hash;
			md5.Initialize();
			return digest;
		}

		internal static byte[] ComputeHash(byte[] data, uint count)
		{
			using (MD5 hash = MD5.Create())
				return hash.ComputeHash(data, 0, (int)count);
		}
	}
}
