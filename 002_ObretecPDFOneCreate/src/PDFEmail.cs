/*
 * The email settings of a document: CstPDFDoc sends the saved file (and the listed
 * attachments) through System.Net.Mail to Host:Port when EmailAfterSave is set.
 */
using System;
using System.Collections;
using System.Net.Mail;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Represents the email settings used to send the output document after saving
	/// </summary>
	public class PDFEmail
	{
		internal ArrayList attachments = new ArrayList();

		/// <summary>Sender address</summary>
		public string From { get; set; }

		/// <summary>Recipient addresses, comma separated</summary>
		public string To { get; set; }

		/// <summary>Carbon copy addresses, comma separated</summary>
		public string Cc { get; set; }

		/// <summary>Blind carbon copy addresses, comma separated</summary>
		public string Bcc { get; set; }

		/// <summary>Subject line</summary>
		public string Subject { get; set; }

		/// <summary>Message body</summary>
		public string Body { get; set; }

		/// <summary>Encoding of the message body</summary>
		public PDFMailEncoding BodyEncoding { get; set; }

		/// <summary>Whether the body is HTML</summary>
		public bool IsBodyHtml { get; set; }

		/// <summary>Priority of the message</summary>
		public MailPriority Priority { get; set; }

		/// <summary>SMTP server host</summary>
		public string Host { get; set; }

		/// <summary>SMTP server port</summary>
		public int Port { get; set; } = 25;
	}
}
