using System;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Specifies security properties of the document
	/// </summary>
	[Serializable()]
	public class PDFSecurity
	{
		/// <summary>
		/// Constructor of PDFSecurity
		/// </summary>
		internal PDFSecurity()
		{
			allowAssembleDoc = true;
			allowCommenting = true;
			allowFormFieldEdit = true;
			allowModifyDoc = true;
			enabled = false;
			userPassword = "";
			ownerPassword = "";
			level = PDFEncryptionLevel.Level128Bit;
			permissions = PDFUserPermissions.None;
		}

		private bool enabled;

		/// <summary>
		/// Specify whether the document is to be encrypted with a password
		/// </summary>
		public bool Enabled
		{
			get
			{
				return enabled;
			}
			set
			{
				enabled = value;
			}
		}

		private string userPassword;

		/// <summary>
		/// Specify the password required to open and view the document
		/// </summary>
		public string UserPassword
		{
			get
			{
				return userPassword;
			}
			set
			{
				userPassword = value;
			}
		}

		private string ownerPassword;

		/// <summary>
		/// Specify the password required to change security settings of the document
		/// </summary>
		public string OwnerPassword
		{
			get
			{
				return ownerPassword;
			}
			set
			{
				ownerPassword = value;
			}
		}

		private PDFUserPermissions permissions;

		/// <summary>
		/// Specify permissions to be assigned to user accessing the document
		/// </summary>
		public PDFUserPermissions UserPermissions
		{
			get
			{
				return permissions;
			}
			set
			{
				permissions = value;
			}
		}

		private PDFEncryptionLevel level;
		
		/// <summary>
		/// Specify the encryption level of the document
		/// </summary>
		public PDFEncryptionLevel Level
		{
			get 
			{
				return level;
			}
			set 
			{
				level = value;
			}
		}

		internal bool allowCommenting;

		internal bool allowFormFieldEdit;

		internal bool allowAssembleDoc;

		internal bool allowModifyDoc;
	}
}
