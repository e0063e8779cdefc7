/*
 * Provides the document's public drawing, page, save and mail operations. Each drawing call first
 * runs CheckPageCount so that a current page exists. It then passes its arguments to that page
 * with the document's brush and measurement unit, and with the document's pen when no pen is
 * given. Saving writes queued text objects after expanding @name@-style placeholders through
 * replaceVariableHandler, then finalises the output. When emailAfterSave is set, it mails the
 * saved file to the document's own email and to each PDFEmail added with AddMail.
 */
using System;
using System.Collections;
using System.Text;
using System.ComponentModel;
using System.Text.RegularExpressions;
using System.Drawing;
using System.IO;
using System.Diagnostics;
using System.Net.Mail;

namespace Obretec.PDFOneCreate
{
    public abstract partial class CstPDFDoc : Component
	{
		/// <summary>
		/// The circle goes over as its bounding corners: centre (100, 50) with radius 20 gives (80,
		/// 30) and (120, 70).
		/// </summary>
		public void DrawCircle(Pen pen, float x, float y, float radius, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.DrawEllipseBounds(x - radius, y - radius, x + radius, y + radius, isFill, isStroke, brush, pen, measurementUnit);
		}
		
		public void DrawCircle(Pen pen, int x, int y, float radius, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.DrawEllipseBounds(x - radius, y - radius, x + radius, y + radius, isFill, isStroke, brush, pen, measurementUnit);
		}
		
		public void DrawPie(Pen pen, int x, int y, int width, int height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page ;
			page = pageTree.GetPage(currentPageNo);
			page.WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, brush, pen, measurementUnit);
		}
		
		/// <summary>
		/// Overloads without a Pen use the document's pen field; in the others the pen parameter
		/// shadows it.
		/// </summary>
		public void DrawPie(int x, int y, int width, int height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, brush, pen, measurementUnit);
		}

		public void DrawPie(Pen pen, float x, float y, float width, float height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page;
			page = pageTree.GetPage(currentPageNo);
			page.WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, brush, pen, measurementUnit);
		}

		public void DrawPie(float x, float y, float width, float height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page;
			page = pageTree.GetPage(currentPageNo);
			page.WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, brush, pen, measurementUnit);
		}

		/// <summary>
		/// This overload and the next two draw a curve with one control point through DrawCurve.
		/// The eight-coordinate overloads below take two control points and go through WriteArc.
		/// Overloads without flags stroke without filling.
		/// </summary>
		public void DrawBezierCurve(Pen pen, float startX, float startY, float ctrlX, 
			float ctrlY,  float endX, float endY, bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, isFill, isStroke, 
				brush, pen, measurementUnit);
		}

		public void DrawBezierCurve(Pen pen, float startX, float startY, float ctrlX, 
			float ctrlY,  float endX, float endY)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, false, true, 
				brush, pen, measurementUnit);
		}

		public void DrawBezierCurve(float startX, float startY, float ctrlX, 
			float ctrlY, float endX, float endY)
		{
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, false, true, 
				brush, pen, measurementUnit);
		}

		public void DrawBezierCurve(Pen pen, float startX, float startY, float ctrlX1, 
			float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY, 
			bool isFill, bool isStroke)
		{
			CheckPageCount();
			PDFPage page;
			page = pageTree.GetPage(currentPageNo);
			page.WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, 
				isFill, isStroke, brush, pen, measurementUnit);
		}

		public void DrawBezierCurve(Pen pen, float startX, float startY, float ctrlX1, 
			float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY)
		{
			CheckPageCount();
			PDFPage page ;
			page = pageTree.GetPage(currentPageNo);
			page.WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, 
				false, true, brush, pen, measurementUnit);
		}

		public void DrawBezierCurve(float startX, float startY, float ctrlX1, 
			float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY)
		{
			CheckPageCount();
			PDFPage page;
			page = pageTree.GetPage(currentPageNo);
			page.WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, 
				false, true, brush, pen, measurementUnit);
		}

		/// <summary>
		/// The shorter DrawPath overloads take the missing pen or brush from the path and the unit
		/// from the document.
		/// </summary>
		public void DrawPath(PDFPath path)
		{
			DrawPath(path.Pen, path.Brush, path, measurementUnit);
		}
		
		public void DrawPath(Pen pen, PDFPath path)
		{
			DrawPath(pen, path.Brush, path, measurementUnit);
		}
		
		public void DrawPath(SolidBrush brush, PDFPath path)
		{
			DrawPath(path.Pen, brush, path, measurementUnit);
		}
		
		public void DrawPath(Pen pen, SolidBrush brush, PDFPath path)
		{
			DrawPath(pen, brush, path, measurementUnit);
		}
		
		/// <summary>
		/// The measurementUnit parameter shadows the document's field, so this overload can draw in
		/// another unit.
		/// </summary>
		public void DrawPath(Pen pen, SolidBrush brush, PDFPath path, PDFMeasurementUnit measurementUnit)
		{	
			CheckPageCount();
			PDFPage page = pageTree.GetPage(currentPageNo);
			page.WritePathElements(pen, brush, path, measurementUnit);
		}
		
		/// <summary>
		/// Creates the bookmark tree on first use. A null parent places the bookmark directly under
		/// the tree's root node.
		/// </summary>
		internal Bookmark AddBookmark(Bookmark b, Bookmark parent)
		{
			if(bookmarkTree == null)
			{
				bookmarkTree = new PDFBookmarkTree((PDFDocument)this);
			}
			if(parent == null)
			{
				parent = (Bookmark)bookmarkTree.Node;
			}
			parent.AddChild(b);
			return b;
		}

		/// <summary>
		/// Returns null while no bookmark tree exists.
		/// </summary>
		internal Bookmark GetBookmarkRoot()
		{
			if(bookmarkTree == null)
			{
				return null;
			}
			return (Bookmark)bookmarkTree.Node;
		}

		/// <summary>
		/// A null page is ignored. In a document read from a file, the page goes in at position
		/// count + 1, after the existing pages; otherwise it is appended. If no page is current
		/// yet, page 1 becomes current.
		/// </summary>
		public void AddPage(PDFPage page)
		{
			if(page == null)
			{
				return;
			}
			if(pageTree == null)
			{
				pageTree = new PageTree((PDFDocument)this);
			}
			if(reader == null)
			{
				pageTree.AddNode(page);
			}
			else
			{
				pageTree.AddNode(page, this.GetPageCount() + 1);
			}
			if(currentPageNo == 0)
			{
				currentPageNo = 1;
			}
		}

		public void AddPage(PDFPage page, int index)
		{
			if(page == null)
			{
				return;
			}
			if(pageTree == null)
			{
				pageTree = new PageTree((PDFDocument)this);
			}
			pageTree.AddNode(page, index);
			if(currentPageNo == 0)
			{
				currentPageNo = 1;
			}
		}

		/// <summary>
		/// The tree stores a clone of the page, not the object passed in. With setAsCurrentPage the
		/// new last page becomes current; otherwise currentPageNo is left as it was, even at 0.
		/// </summary>
		public void AddPage(PDFPage page, bool setAsCurrentPage)
		{
			if(pageTree == null)
			{
				pageTree = new PageTree((PDFDocument)this);
			}
			pageTree.AddNode((PDFPage)page.Clone());
			if(setAsCurrentPage)
			{
				currentPageNo = this.GetPageCount();
			}
		}

		/// <summary>
		/// Pages are numbered from 1; an index below 1, or a missing page tree, throws. A page with
		/// no owner is attached to this document before it is returned.
		/// </summary>
		public PDFPage GetPage(int index)
		{
			PDFPage page = null;
			if(pageTree != null && index >= 1)
			{
				page = pageTree.GetPage(index);
			}
			else
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString("Page number should greater than or equal to 1"));
			}
			if(page.Document == null)
			{
				page.Document = (PDFDocument)this;
			}
			return page;
		}

		/// <summary>
		/// Creates an empty tree when there is none, so the count is 0 rather than an error.
		/// </summary>
		public int GetPageCount()
		{
			if(this.pageTree == null)
			{
				pageTree = new PageTree((PDFDocument)this);
			}
			return this.pageTree.CountPages(this.pageTree.Node);
		}


		/// <summary>
		/// FileMode.Create replaces an existing file, and an error opening it is rethrown as
		/// PDFException with the same message. After writing, the file may be opened with its
		/// default handler and printed through acrord32.exe /p with the quoted path; the stream is
		/// closed last.
		/// </summary>
		public long Save(string FileName)
		{
			this.FileName = FileName;
			FileStream outStream;
			try
			{
				outStream = new FileStream(this.FileName, FileMode.Create, FileAccess.Write);
			}
			catch(Exception e)
			{
				throw new PDFException(e.Message);
			}
			long bytesWritten = SaveInternal(outStream);
			if(writer != null)
			{
				writer.Close();
			}
			if(OpenAfterCreate && FileName != null)
			{
				Process.Start(FileName);
			}
			if(PrintAfterCreate && FileName != null)
			{
				try
				{
					Process.Start("acrord32.exe", "/p " + "\"" + FileName + "\"");
				}
				catch(Exception e)
				{
					throw new PDFException(e.Message);
				}
			}
			if(outStream != null)
			{
				outStream.Close();
			}
			return bytesWritten;
		}

		public long Save(Stream outStream)
		{
			// Clearing FileName stops SaveInternal from closing the caller's stream and stops
			// SendMail from attaching a file.
			FileName = "";
			return SaveInternal(outStream);
		}

		private long SaveInternal(Stream outStream)
		{
			// A null stream writes nothing and returns 0.
			if(outStream == null)
			{
				return 0;
			}
			if(textObjects != null)
			{
				IEnumerator enumerator = textObjects.GetEnumerator();
				try
				{
					while(enumerator.MoveNext())
					{
						TextDrawState text = (TextDrawState)enumerator.Current;
						// Matches @name@, @date@, @pagenumber@ and @pagecount@ only in all-lower,
						// title or all-upper case, so @Date@ matches and @dAte@ does not.
						Match match = Regex.Match(text.Text, "@(name|Name|NAME|date|Date|DATE|pagenumber|PageNumber|PAGENUMBER|pagecount|PageCount|PAGECOUNT){1}@");
						StringBuilder tempTextBuilder = new StringBuilder();
						int oldIndex = 0;
						// The handler gets the variable name (group 1) and may set the replacement
						// or clear replace to keep the token. Text between matches is copied as it
						// is. Example: 'Page @pagenumber@ of @pagecount@' with replies 3 and 9
						// becomes 'Page 3 of 9'.
						if(match.Success && replaceVariableHandler != null)
						{
							tempTextBuilder.Append(text.Text.Substring(oldIndex, match.Index));
							while(match.Success && replaceVariableHandler != null)
							{
								string replacedString = "";
								bool replace = true;
								replaceVariableHandler(this, match.Groups[1].Value, ref replacedString, ref replace);
								if(replace)
								{
									tempTextBuilder.Append(replacedString);
								}
								else
								{
									tempTextBuilder.Append(match.Value);
								}
								oldIndex = match.Index + match.Value.Length;
								match = match.NextMatch();
								// After the last match NextMatch gives a failed match with Index
								// 0, below oldIndex, so the tail is copied and the loop ends.
								if(match.Index < oldIndex)
								{
									tempTextBuilder.Append(text.Text.Substring(oldIndex));
								}
								else
								{
									tempTextBuilder.Append(text.Text.Substring(oldIndex, match.Index - oldIndex));
								}
							}
						}
						else
						{
							tempTextBuilder.Append(text.Text);
						}
						// The expanded text replaces the object's original text before it is
						// written.
						text.Text = tempTextBuilder.ToString();
						WriteText(text);
					}
				}
				finally
				{
					IDisposable disposable = enumerator as IDisposable;
					if(disposable != null)
					{
						disposable.Dispose();
					}
				}
			}
			Finalise(outStream);
			if(emailAfterSave)
			{
				// The saved file goes out as an attachment, so the file Save(string) opened is closed (and flushed) first.
				if(FileName.Length != 0)
				{
					outStream.Close();
				}
				SendMails();
			}
			return bytesWritten;
		}

		/// <summary>
		/// Mails added here go out after a save with emailAfterSave set, besides the document's own
		/// email.
		/// </summary>
		public void AddMail(PDFEmail mail)
		{
			if(emailList == null)
			{
				emailList = new ArrayList();
			}
			emailList.Add(mail);
		}

		/// <summary>
		/// Bcc, CC and body are set only when non-empty, and an encoding the switch does not list
		/// keeps the message default. The saved file is attached when FileName is not blank,
		/// followed by each extra attachment path. Send errors come back as PDFException with a
		/// hint about settings and connectivity.
		/// </summary>
		private void SendMail(PDFEmail email)
		{
			MailMessage msg = new MailMessage(email.From, email.To);
			if(email.Bcc != null && email.Bcc.Length != 0)
			{
				msg.Bcc.Add(email.Bcc);
			}
			if(email.Body != null && email.Body.Length != 0)
			{
				msg.Body = email.Body;
			}
			PDFMailEncoding Encoding1 = email.BodyEncoding;
			switch (Encoding1) {
				case PDFMailEncoding.UTF8: msg.BodyEncoding = System.Text.Encoding.UTF8; break;
				case PDFMailEncoding.Unicode: msg.BodyEncoding = System.Text.Encoding.Unicode; break;
				case PDFMailEncoding.UTF7: msg.BodyEncoding = System.Text.Encoding.UTF7; break;
				case PDFMailEncoding.Default: msg.BodyEncoding = System.Text.Encoding.Default; break;
				case PDFMailEncoding.BigEndianUnicode: msg.BodyEncoding = System.Text.Encoding.BigEndianUnicode; break;
				case PDFMailEncoding.ASCII: msg.BodyEncoding = System.Text.Encoding.ASCII; break;
			}
			msg.IsBodyHtml = email.IsBodyHtml;
			if(email.Cc != null && email.Cc.Length != 0)
			{
				msg.CC.Add(email.Cc);
			}
			msg.Priority = email.Priority;
			msg.Subject = email.Subject;
			if(FileName != null && FileName.Trim().Length > 0)
			{
				msg.Attachments.Add(new Attachment(FileName));
			}
			if(email.attachments != null)
			{
				for(int count = 0; count < email.attachments.Count; count++)
				{
					msg.Attachments.Add(new Attachment((string)(email.attachments[count])));
				}
			}
			SmtpClient MyMail = new SmtpClient(email.Host, email.Port);
			try
			{
				MyMail.Send(msg);
			}
			catch(Exception e)
			{
			    throw new PDFException(e.Message + "- Check email settings, network connectivity and proxy settings. ");
			}
		}
		
		private void SendMails()
		{
			// The document's own email is sent only when To, From and Host are all filled in. The
			// AddMail list is sent in order regardless of that check, and a failure stops the
			// mails after it.
			if(email.To != null && email.To.Length != 0
				&& email.From != null && email.From.Length != 0
				&& email.Host != null && email.Host.Length != 0)
			{
				SendMail(email);
			}
			if(emailList != null)
			{
				for(int count = 0; count < emailList.Count; count++)
				{
					SendMail((PDFEmail)(emailList[count]));
				}
			}
		}

		public void Close()
		{
			if(reader != null )
			{
				reader.Close();
			}
			// Without a tree, a later GetPageCount starts a fresh empty one.
			pageTree = null;
		}

		/// <summary>
		/// Closes writer and reader and drops references to the document parts before the
		/// component's own disposal.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(writer != null )
			{
				writer.Close();
			}
			if(reader != null)
			{
				reader.Close();
			}
			docInfo = null;
			catalog = null;
			trailerDict = null;
			FileName = null;
			fontTable = null;
			imageList = null;
			security = null;
			base.Dispose(disposing);
		}
	}
}
