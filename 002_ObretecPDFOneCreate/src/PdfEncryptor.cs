/*
 * Derives the keys of a password-based PDF security handler and uses them to encrypt or decrypt
 * individual objects, at either a 40-bit or a 128-bit level. The first constructor builds
 * everything from passwords in a fixed order: file ID, owner key, encryption key, then user key.
 * Each step reads fields the previous one set. The second constructor only stores the keys read
 * from a document; Authenticate, AuthenticateUser or AuthenticateOwner must succeed before
 * DecryptObject returns data, since they set encryptionKey. Permission flags are translated to and
 * from the raw bit word, and the Can* properties read that word through the current level.
 */
using DevelopDotNet.Compression;

using System;
using System.Collections.Generic;
using System.Text;

namespace Obretec.PDFOneCreate
{
    internal class PdfEncryptor
    {
        #region Class members
        /// <summary>
        /// Chosen once by a constructor; it selects the key length (GetLength) and which permission
        /// bits and derivation rounds apply.
        /// </summary>
        private PDFEncryptionLevel encryptionLevel;
        /// <summary>
        /// Raw permission word; its four bytes feed the encryption key, so changing it after
        /// construction invalidates the derived keys.
        /// </summary>
        private uint permissions;
        /// <summary>
        /// Always 32 bytes from WritePassword, or recovered by decrypting ownerKey during owner
        /// authentication.
        /// </summary>
        private byte[] paddedUserPassword;
        private byte[] paddedOwnerPassword;
        private byte[] fileID;
        /// <summary>
        /// 32-byte values; in the decryption constructor they are copied from the caller, otherwise
        /// computed by GenerateOwnerKey and ComputeUserKey.
        /// </summary>
        private byte[] ownerKey;
        private byte[] userKey;
        /// <summary>
        /// GetLength() bytes; unset in the decryption constructor until a user-password check runs.
        /// </summary>
        private byte[] encryptionKey;
        private bool authenticated;
        private bool isOwner;

        /// <summary>
        /// Updated only when an authentication call succeeds.
        /// </summary>
        internal string userPassword;
        internal string ownerPassword;
        #endregion

        #region Public properties
        public bool IsAuthenticated
        {
            get { return authenticated; }
        }

        public bool IsOwner
        {
            get { return isOwner; }
        }

        public byte[] OwnerKey
        {
            get { return ownerKey; }
        }

        public byte[] UserKey
        {
            get { return userKey; }
        }

        public byte[] FileId
        {
            get { return fileID; }
        }

        public uint PermissionBits
        {
            get { return permissions; }
        }

        public PDFUserPermissions Permissions
        {
            get { return ToUserPermissions(permissions); }
        }

        public PDFEncryptionLevel EncryptionLevel
        {
            get { return encryptionLevel; }
        }

        public bool CanExtractContent
        {
            // At 40-bit only the copy bit counts; at other levels the accessibility bit also
            // grants extraction.
            get
            {
                PDFUserPermissions p = Permissions;
                switch (encryptionLevel)
                {
                    case PDFEncryptionLevel.Level40Bit:
                        if ((p & PDFUserPermissions.ContentCopyExtract) != PDFUserPermissions.None)
                            return true;
                        break;
                    default:
                        if (((p & PDFUserPermissions.ContentCopyExtract) != PDFUserPermissions.None) | ((p & PDFUserPermissions.ContentAccessibility) != PDFUserPermissions.None))
                            return true;
                        break;
                }

                return false;
            }
        }
        public bool CanComment
        {
            get
            {
                PDFUserPermissions p = Permissions;
                if ((p & PDFUserPermissions.Commenting) != PDFUserPermissions.None)
                    return true;

                return false;
            }
        }
        public bool CanFillForms
        {
            get
            {
                PDFUserPermissions p = Permissions;
                // At 40-bit, form filling has no bit of its own, so it requires both Commenting
                // and DocModify.
                bool commentAndModify = ((p & PDFUserPermissions.Commenting) != PDFUserPermissions.None) & ((p & PDFUserPermissions.DocModify) != PDFUserPermissions.None);

                if (this.encryptionLevel == PDFEncryptionLevel.Level40Bit)
                    return commentAndModify;

                if (((p & PDFUserPermissions.FormFillSign) != PDFUserPermissions.None) | commentAndModify)
                    return true;

                return false;
            }
        }
        public bool CanAssembleDocument
        {
            get
            {
                PDFUserPermissions p = Permissions;
                // At 40-bit, assembly is governed by DocModify, since Permissions never reports
                // DocAssembly at that level.
                if (encryptionLevel != PDFEncryptionLevel.Level40Bit)
                {
                    if ((p & PDFUserPermissions.DocAssembly) != PDFUserPermissions.None)
                        return true;
                }
                else
                {
                    if ((p & PDFUserPermissions.DocModify) != PDFUserPermissions.None)
                        return true;
                }

                return false;
            }
        }
        public bool CanModifyDocument
        {
            get
            {
                PDFUserPermissions p = Permissions;
                if ((p & PDFUserPermissions.DocModify) != PDFUserPermissions.None)
                    return true;

                return false;
            }
        }
        #endregion

        #region " Security handler members"
        /// <summary>
        /// Pads given password string till it is 32 bytes long
        /// </summary>
        private byte[] WritePassword(string password)
        {
            // Input is cut to 32 characters; Encoding.ASCII gives one byte per character, so the
            // byte array matches password.Length.
            byte[] padded = new byte[32];
            if (password.Length > 32)
                password = password.Substring(0, 32);

            int count;
            int pos;
            byte[] passwordArray = Encoding.ASCII.GetBytes(password);
            // Copies the password bytes, then fills the rest from the start of PaddingArray. For
            // "abc", bytes 0–2 are the password and bytes 3–31 are PaddingArray[0..28]. An empty
            // password gives PaddingArray unchanged.
            for (count = 0, pos = 0; count < 32; pos++)
            {
                if (pos < password.Length)
                {
                    if (passwordArray[pos] >= 0)
                    {
                        padded[count++] = passwordArray[pos];
                        continue;
                    }
                }

                // Runs once; count reaches 32, so the outer loop ends right after.
                for (int j = 0; count < 32 && j < 32; j++, count++)
                    padded[count] = PaddingArray[j];
            }
            return padded;
        }

        /// <summary>
        /// Undoes WritePassword: it returns the characters before the first offset from which every
        /// remaining byte equals the start of PaddingArray. If no offset matches, all bytes are
        /// returned as a string; null or empty input gives "".
        /// </summary>
        private string ReadPassword(byte[] data)
        {
            if (data == null || data.Length == 0)
                return "";

            string word = "";
            for (int i = 0; i < data.Length; i++)
            {
                bool match = true;
                for (int n = 0; match && i + n < data.Length; n++)
                    match = data[i + n] == PaddingArray[n];

                if (match)
                    return word;

                word += Encoding.ASCII.GetString(data, i, 1);
            }

            return word;
        }

        /// <summary>
        /// Key length in bytes: 5 bytes is 40 bits, 16 bytes is 128 bits.
        /// </summary>
        private int GetLength()
        {
            if (encryptionLevel == PDFEncryptionLevel.Level40Bit)
                return 5;

            return 16;
        }
        #endregion

        #region Production utility methods
        /// <summary>
        /// Bits 4, 8, 16 and 32 are read at every level. Bits 256–2048 are read only at
        /// Level128Bit, so at 40-bit those flags never appear.
        /// </summary>
        internal static PDFUserPermissions ToUserPermissions(uint permissionValue, PDFEncryptionLevel encrLevel)
        {
            PDFUserPermissions perms = PDFUserPermissions.None;

            if ((permissionValue & 4) != 0)
                perms |= PDFUserPermissions.LowResPrint;
            if ((permissionValue & 8) != 0)
                perms |= PDFUserPermissions.DocModify;
            if ((permissionValue & 16) != 0)
                perms |= PDFUserPermissions.ContentCopyExtract;
            if ((permissionValue & 32) != 0)
                perms |= PDFUserPermissions.Commenting;
            if (encrLevel == PDFEncryptionLevel.Level128Bit)
            {
                if ((permissionValue & 256) != 0)
                    perms |= PDFUserPermissions.FormFillSign;

                if ((permissionValue & 512) != 0)
                    perms |= PDFUserPermissions.ContentAccessibility;

                if ((permissionValue & 1024) != 0)
                    perms |= PDFUserPermissions.DocAssembly;

                if ((permissionValue & 2048) != 0)
                    perms |= PDFUserPermissions.HighResPrint;
            }

            return perms;
        }
        /// <summary>
        /// Same mapping as the static overload, using this instance's level.
        /// </summary>
        private PDFUserPermissions ToUserPermissions(uint permissionValue)
        {
            PDFUserPermissions perms = PDFUserPermissions.None;

            if ((permissionValue & 4) != 0)
                perms |= PDFUserPermissions.LowResPrint;
            if ((permissionValue & 8) != 0)
                perms |= PDFUserPermissions.DocModify;
            if ((permissionValue & 16) != 0)
                perms |= PDFUserPermissions.ContentCopyExtract;
            if ((permissionValue & 32) != 0)
                perms |= PDFUserPermissions.Commenting;
            if (encryptionLevel == PDFEncryptionLevel.Level128Bit)
            {
                if ((permissionValue & 256) != 0)
                    perms |= PDFUserPermissions.FormFillSign;

                if ((permissionValue & 512) != 0)
                    perms |= PDFUserPermissions.ContentAccessibility;

                if ((permissionValue & 1024) != 0)
                    perms |= PDFUserPermissions.DocAssembly;

                if ((permissionValue & 2048) != 0)
                    perms |= PDFUserPermissions.HighResPrint;
            }

            return perms;
        }

        /// <summary>
        /// The base word has all unused bits set and the flag bits cleared. At 128-bit, 0xFFFFF0C0
        /// clears bits 256–2048 as well. At 40-bit, 0xFFFFFFC0 leaves them set.
        /// </summary>
        private uint FromUserPermissions(PDFUserPermissions permissionValue)
        {
            uint value;
            if (encryptionLevel == PDFEncryptionLevel.Level128Bit)
                value = 0xFFFFF0C0;
            else
                value = 0xFFFFFFC0;

            if ((permissionValue & PDFUserPermissions.LowResPrint) != PDFUserPermissions.None)
                value |= 4;

            if ((permissionValue & PDFUserPermissions.DocModify) != PDFUserPermissions.None)
                value |= 8;

            if ((permissionValue & PDFUserPermissions.ContentCopyExtract) != PDFUserPermissions.None)
                value |= 16;

            if ((permissionValue & PDFUserPermissions.Commenting) != PDFUserPermissions.None)
                value |= 32;

            // At 40-bit each extended flag also sets its matching low bit. For example,
            // FormFillSign adds Commenting (32) and DocAssembly adds DocModify (8).
            if (encryptionLevel == PDFEncryptionLevel.Level40Bit)
            {
                if ((permissionValue & PDFUserPermissions.FormFillSign) != PDFUserPermissions.None)
                    value |= 256 | 32;

                if ((permissionValue & PDFUserPermissions.ContentAccessibility) != PDFUserPermissions.None)
                    value |= 512 | 16;

                if ((permissionValue & PDFUserPermissions.DocAssembly) != PDFUserPermissions.None)
                    value |= 1024 | 8;

                if ((permissionValue & PDFUserPermissions.HighResPrint) != PDFUserPermissions.None)
                    value |= 2048 | 4;
            }

            if (encryptionLevel == PDFEncryptionLevel.Level128Bit)
            {
                if ((permissionValue & PDFUserPermissions.FormFillSign) != PDFUserPermissions.None)
                    value |= 256;

                if ((permissionValue & PDFUserPermissions.ContentAccessibility) != PDFUserPermissions.None)
                    value |= 512;

                if ((permissionValue & PDFUserPermissions.DocAssembly) != PDFUserPermissions.None)
                    value |= 1024;

                // HighResPrint also sets LowResPrint. For LowResPrint|HighResPrint:
                // 0xFFFFF0C0|0x800|4 = 0xFFFFF8C4.
                if ((permissionValue & PDFUserPermissions.HighResPrint) != PDFUserPermissions.None)
                    value |= 2048 | 4;
            }

            return value;
        }

        /// <summary>
        /// Static form for callers without an instance; at 40-bit its base is 0xFFC0, so DocModify
        /// alone gives 0xFFC8.
        /// </summary>
        public static uint FromUserPermissions(PDFUserPermissions permissionValue, PDFEncryptionLevel encrLevel)
        {
            uint value;
            if (encrLevel == PDFEncryptionLevel.Level128Bit)
                value = 0xFFFFF0C0;
            else
                value = 0xFFC0;

            if ((permissionValue & PDFUserPermissions.LowResPrint) != PDFUserPermissions.None)
                value |= 4;

            if ((permissionValue & PDFUserPermissions.DocModify) != PDFUserPermissions.None)
                value |= 8;

            if ((permissionValue & PDFUserPermissions.ContentCopyExtract) != PDFUserPermissions.None)
                value |= 16;

            if ((permissionValue & PDFUserPermissions.Commenting) != PDFUserPermissions.None)
                value |= 32;

            if (encrLevel == PDFEncryptionLevel.Level128Bit)
            {
                if ((permissionValue & PDFUserPermissions.FormFillSign) != PDFUserPermissions.None)
                    value |= 256;

                if ((permissionValue & PDFUserPermissions.ContentAccessibility) != PDFUserPermissions.None)
                    value |= 512;

                if ((permissionValue & PDFUserPermissions.DocAssembly) != PDFUserPermissions.None)
                    value |= 1024;

                if ((permissionValue & PDFUserPermissions.HighResPrint) != PDFUserPermissions.None)
                    value |= 2048;
            }

            return value;
        }

        /// <summary>
        /// File ID is the HashDigest of the file name bytes followed by the creation time bytes;
        /// both strings must be non-null.
        /// </summary>
        private byte[] GenerateFileID(string fileName, string creationTime)
        {
            HashDigest hash = new HashDigest();
            byte[] data = Encoding.ASCII.GetBytes(fileName);
            hash.Update(data, (uint)fileName.Length);

            data = Encoding.ASCII.GetBytes(creationTime);
            hash.Update(data, (uint)creationTime.Length);

            return hash.ComputeDigest();
        }

        /// <summary>
        /// Encrypts the padded user password with a key taken from the padded owner password;
        /// AuthenticateOwnerPassword runs these steps in reverse.
        /// </summary>
        private byte[] GenerateOwnerKey()
        {
            int n;
            int k;
            byte[] key = new byte[16];
            byte[] padded = new byte[32];
            byte[] hash = HashDigest.ComputeHash(paddedOwnerPassword, 32);
            if (encryptionLevel == PDFEncryptionLevel.Level128Bit)
            {
                // At 128-bit the first 16 bytes of the digest are rehashed 50 times. The user
                // password is then transformed 20 times, each round keyed with that digest XOR the
                // round number n (0..19).
                for (n = 0; n < 50; n++)
                    hash = HashDigest.ComputeHash(hash, 16);

                paddedUserPassword.CopyTo(padded, 0);
                for (n = 0; n < 20; n++)
                {
                    for (k = 0; k < GetLength(); k++)
                        key[k] = (byte)((hash[k] ^ n) & 255);

                    Rc4Cipher rc = new Rc4Cipher(key, GetLength());
                    padded = rc.Transform(padded, 32);
                }
            }
            else
            {
                // At 40-bit the first 5 digest bytes key a single transform.
                Rc4Cipher cipher = new Rc4Cipher(hash, GetLength());
                padded = cipher.Transform(paddedUserPassword, 32);
            }
            return padded;
        }

        /// <summary>
        /// Needs paddedUserPassword and ownerKey already set; the constructor therefore calls
        /// GenerateOwnerKey first.
        /// </summary>
        private byte[] GenerateEncryptionKey()
        {
            byte[] key = new byte[GetLength()];
            uint p = permissions;
            byte[] data = new byte[4];
            // Permissions go in low byte first. For example, 0xFFFFF0C4 is hashed as C4 F0 FF FF.
            data[0] = (byte)(p & 0xFF);
            data[1] = (byte)((p >> 8) & 0xFF);
            data[2] = (byte)((p >> 16) & 0xFF);
            data[3] = (byte)((p >> 24) & 0xFF);

            HashDigest hash = new HashDigest();
            hash.Update(paddedUserPassword, 32);
            hash.Update(ownerKey, 32);
            hash.Update(data, 4);
            // With no file ID, the key depends only on the password, owner key and permissions.
            if (fileID != null)
                hash.Update(fileID, 16);
            byte[] b = hash.ComputeDigest();
            // At 128-bit, 50 extra rounds rehash the first 16 digest bytes; either way the key is
            // the first GetLength() bytes.
            if (encryptionLevel == PDFEncryptionLevel.Level128Bit)
            {
                for (int i = 0; i < 50; i++)
                    b = HashDigest.ComputeHash(b, 16);
            }

            for (int i = 0; i < key.Length; i++)
                key[i] = b[i];

            return key;
        }

        /// <summary>
        /// Builds the value that AuthenticateUserPassword later checks; requires encryptionKey to
        /// be set.
        /// </summary>
        private byte[] ComputeUserKey()
        {
            byte[] retval = new byte[32];
            int i;

            if (this.encryptionLevel == PDFEncryptionLevel.Level128Bit)
            {
                // At 128-bit the first 16 bytes are the digest of PaddingArray and file ID, and
                // bytes 16–31 stay zero.
                HashDigest pHash = new HashDigest();
                pHash.Update(this.PaddingArray, 32);
                if (this.fileID != null)
                    pHash.Update(this.fileID, 16);
                byte[] tempKey = pHash.ComputeDigest();

                for (i = 0; i < 32; i++)
                    retval[i] = (i < 16) ? tempKey[i] : (byte)0;

                // Twenty rounds transform the first 16 bytes, each keyed with encryptionKey XOR n.
                // tempKey is reused as the round key once its digest bytes are copied.
                for (int n = 0; n < 20; n++)
                {
                    for (i = 0; i < GetLength(); i++)
                        tempKey[i] = (byte)((this.encryptionKey[i] ^ n) & 255);

                    Rc4Cipher rc = new Rc4Cipher(tempKey, GetLength());
                    retval = rc.Transform(retval, 16);
                }
            }
            else
            {
                // At 40-bit the user key is simply PaddingArray transformed with the encryption
                // key.
                Rc4Cipher pCipher = new Rc4Cipher(this.encryptionKey, GetLength());
                retval = pCipher.Transform(this.PaddingArray, 32);
            }

            return retval;
        }

        /// <summary>
        /// Recovers the padded user password from ownerKey and then validates it through
        /// AuthenticateUserPassword. This overwrites paddedOwnerPassword, paddedUserPassword and
        /// encryptionKey even when the check fails.
        /// </summary>
        private bool AuthenticateOwnerPassword(string password)
        {
            this.paddedOwnerPassword = WritePassword(password);
            byte[] hash = HashDigest.ComputeHash(this.paddedOwnerPassword, 32);
            byte[] key = new byte[GetLength()];

            if (this.encryptionLevel != PDFEncryptionLevel.Level128Bit)
            {
                Rc4Cipher cipher = new Rc4Cipher(hash, GetLength());
                this.paddedUserPassword = cipher.Transform(this.ownerKey, 32);
            }
            else
            {
                // Mirrors GenerateOwnerKey: the same 50 rehashes, then rounds 19 down to 0.
                // Reversing the order is needed because each transform undoes the round with the
                // same key.
                for (int i = 0; i < 50; i++)
                    hash = HashDigest.ComputeHash(hash, 16);

                this.paddedUserPassword = new byte[32];
                this.ownerKey.CopyTo(this.paddedUserPassword, 0);
                for (int j = 19; j >= 0; j--)
                {
                    for (int p = 0; p < GetLength(); p++)
                        key[p] = (byte)((hash[p] ^ j) & 255);

                    Rc4Cipher decrCipher = new Rc4Cipher(key, GetLength());
                    this.paddedUserPassword = decrCipher.Transform(this.paddedUserPassword, 32);
                }
            }

            // Padding is stripped so the recovered text can be padded again by WritePassword.
            string recovered = this.ReadPassword(this.paddedUserPassword);
            this.authenticated = this.AuthenticateUserPassword(recovered);
            if (this.authenticated)
            {
                this.userPassword = recovered;
                this.ownerPassword = password;
            }

            return this.authenticated;
        }

        /// <summary>
        /// Derives encryptionKey from the candidate password and tests it against userKey. A
        /// success leaves that key ready for DecryptObject.
        /// </summary>
        private bool AuthenticateUserPassword(string password)
        {
            this.paddedUserPassword = WritePassword(password);
            this.encryptionKey = GenerateEncryptionKey();
            byte[] decrypted = new byte[32];

            // At 40-bit, decrypting userKey must give exactly the 32 PaddingArray bytes.
            if (this.encryptionLevel != PDFEncryptionLevel.Level128Bit)
            {
                Rc4Cipher cipher = new Rc4Cipher(this.encryptionKey, GetLength());
                decrypted = cipher.Transform(this.userKey, 32);
                this.authenticated = true;
                for (int i = 0; i < 32; i++)
                {
                    if (PaddingArray[i] != decrypted[i])
                    {
                        this.authenticated = false;
                        break;
                    }
                }
            }
            else
            {
                // At 128-bit, the 20 rounds of ComputeUserKey are undone (19 down to 0). Only the
                // first 16 bytes are compared with the digest of PaddingArray and file ID, since
                // the rest are not checked.
                this.userKey.CopyTo(decrypted, 0);
                byte[] key = new byte[16];
                for (int j = 19; j >= 0; j--)
                {
                    for (int p = 0; p < GetLength(); p++)
                        key[p] = (byte)((this.encryptionKey[p] ^ j) & 255);

                    Rc4Cipher decrCipher = new Rc4Cipher(key, GetLength());
                    decrypted = decrCipher.Transform(decrypted, 32);
                }

                HashDigest hash = new HashDigest();
                hash.Update(this.PaddingArray, 32);
                if (this.fileID != null)
                    hash.Update(this.fileID, 16);
                byte[] expected = hash.ComputeDigest();

                this.authenticated = true;
                for (int i = 0; i < 16; i++)
                {
                    if (expected[i] != decrypted[i])
                    {
                        this.authenticated = false;
                        break;
                    }
                }
            }

            return this.authenticated;
        }
        #endregion

        /// <summary>
        ///It is used as password padding in a full 32-byte string for the security algorithm.
        /// </summary>
        private readonly byte[] PaddingArray =
            {0x28, 0xBF, 0x4E, 0x5E, 0x4E, 0x75, 0x8A, 0x41,
             0x64, 0x00, 0x4E, 0x56, 0xFF, 0xFA, 0x01, 0x08,
             0x2E, 0x2E, 0x00, 0xB6, 0xD0, 0x68, 0x3E, 0x80,
             0x2F, 0x0C, 0xA9, 0xFE, 0x64, 0x53, 0x69, 0x7A
            };

        /// <summary>
        /// Used when producing a document; both passwords must be non-null. The calls run in
        /// dependency order: permissions and file ID, padded passwords, owner key, encryption key,
        /// user key.
        /// </summary>
        public PdfEncryptor(string fileName, string creationTime, string ownerPassword, string userPassword, PDFEncryptionLevel level, PDFUserPermissions permissions)
        {
            this.userPassword = userPassword;
            this.ownerPassword = ownerPassword;

            this.encryptionLevel = level;
            this.permissions = FromUserPermissions(permissions);

            this.fileID = GenerateFileID(fileName, creationTime);
            // An empty owner password falls back to the user password for the owner key.
            this.paddedOwnerPassword = (ownerPassword == "") ? WritePassword(userPassword) : WritePassword(ownerPassword);
            this.paddedUserPassword = WritePassword(userPassword);
            this.ownerKey = GenerateOwnerKey();
            this.encryptionKey = GenerateEncryptionKey();
            this.userKey = ComputeUserKey();
            // The creator holds every key, so it counts as authenticated owner without a password
            // check.
            this.authenticated = true;
            this.isOwner = true;
        }

        #region For decryption
        /// <summary>
        /// Used when reading a document: the keys are copied, so later changes to the caller's
        /// arrays have no effect. CopyTo throws if a source key exceeds 32 bytes.
        /// </summary>
        public PdfEncryptor(byte[] ownerKey, byte[] userKey, byte[] fileID, PDFEncryptionLevel level, uint permissions)
        {
            this.authenticated = false;
            this.isOwner = false;

            this.ownerKey = new byte[32];
            ownerKey.CopyTo(this.ownerKey, 0);
            this.userKey = new byte[32];
            userKey.CopyTo(this.userKey, 0);

            // A null file ID is kept as null; the key derivations then skip hashing it.
            if (fileID != null)
            {
                this.fileID = new byte[fileID.Length];
                fileID.CopyTo(this.fileID, 0);
            }
            else this.fileID = null;

            this.encryptionLevel = level;
            this.permissions = permissions;
        }

        /// <summary>
        /// Derives a per-object key and transforms the data with it; it does not check
        /// authenticated, so encryptionKey must already exist.
        /// </summary>
        public byte[] EncryptObject(byte[] data, long objectNumber, int generationNumber)
        {
            byte[] key = new byte[21];
            int r = GetLength();

            for (int i = 0; i < key.Length; i++)
                key[i] = 0;

            for (int i = 0; i < r; i++)
                key[i] = encryptionKey[i];

            // Appends the low three bytes of the object number and low two of the generation, low
            // byte first. Object 0x012345, generation 0 gives 45 23 01 00 00.
            for (int i = 0; i < 3; i++)
                key[r++] = (byte)((objectNumber >> (8 * i)) & 0xFF);

            for (int i = 0; i < 2; i++)
                key[r++] = (byte)((generationNumber >> (8 * i)) & 0xFF);

            // Only r = GetLength()+5 bytes are hashed: 10 at 40-bit, 21 at 128-bit.
            byte[] objKey = HashDigest.ComputeHash(key, (uint)r);
            // Key length is capped at 16. At 40-bit it is 10, and digest bytes past it are zeroed.
            r = (r <= 16) ? r : 16;

            for (int i = r; i < objKey.Length; i++)
                objKey[i] = 0;

            Rc4Cipher cipher = new Rc4Cipher(objKey, r);
            return cipher.Transform(data, data.Length);
        }

        /// <summary>
        /// Same per-object key as EncryptObject; because decryption uses the same Transform call,
        /// the two operations are inverse.
        /// </summary>
        public byte[] DecryptObject(byte[] data, long objectNumber, int generationNumber)
        {
            // Returns null rather than throwing when no password has been accepted.
            if (!authenticated)
                return null;
            int length = this.GetLength();
            byte[] key = new byte[length + 5];

            int i;
            for (i = 0; i < length; i++)
                key[i] = this.encryptionKey[i];

            int n = length;
            for (int j = 0; j < 3; j++)
                key[n++] = (byte)((objectNumber >> (8 * j)) & 0xFF);

            for (i = 0; i < 2; i++)
                key[n++] = (byte)((generationNumber >> (8 * i)) & 0xFF);

            byte[] cypherKey = HashDigest.ComputeHash(key, (uint)n);

            Rc4Cipher cipher;
            // At 40-bit the key is truncated to n = 10 bytes. At 128-bit the whole digest is used,
            // matching EncryptObject's cap of 16 only if the digest is 16 bytes.
            if (this.encryptionLevel != PDFEncryptionLevel.Level128Bit)
            {
                for (i = n; i < cypherKey.Length; i++)
                    cypherKey[i] = 0;
                cipher = new Rc4Cipher(cypherKey, n);
            }
            else
                cipher = new Rc4Cipher(cypherKey, cypherKey.Length);

            return cipher.Transform(data, data.Length);
        }

        /// <summary>
        /// Tries the owner password first, then the user password. If both fail, authenticated is
        /// false and isOwner keeps its previous value.
        /// </summary>
        public bool Authenticate(string password)
        {
            authenticated = false;
            if (AuthenticateOwnerPassword(password))
                isOwner = true;
            else if (AuthenticateUserPassword(password))
            {
                isOwner = false;
                this.userPassword = password;
            }

            return authenticated;
        }

        /// <summary>
        /// Checks only the user path, so a valid owner password not equal to the user password
        /// fails here.
        /// </summary>
        public bool AuthenticateUser(string password)
        {
            authenticated = AuthenticateUserPassword(password);
            if (authenticated)
            {
                isOwner = false;
                this.userPassword = password;
            }
            return authenticated;
        }

        /// <summary>
        /// On success both passwords are stored by AuthenticateOwnerPassword; on failure isOwner is
        /// left unchanged.
        /// </summary>
        public bool AuthenticateOwner(string password)
        {
            authenticated = AuthenticateOwnerPassword(password);
            if (authenticated)
                isOwner = true;
            return authenticated;
        }

        #endregion
    }
}
