/*
 * Writes the PDF content operators that draw one image on this page. First it refuses to run when
 * the document forbids modification. It then builds and compresses the image, registers it with
 * the page, and gives it a resource name. Next it builds the operator text in a fixed order: an
 * optional rotation matrix, an optional clip rectangle, the placement (stretched, centred or
 * natural size), then the image name. The text is written to the caller's stream as one block. The
 * page's OffsetX, OffsetY, PageHeight and the shared nameCounter all feed into the result.
 */
using System;
using System.IO;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Text;
using StringDecoder;

namespace Obretec.PDFOneCreate
{	
	public abstract partial class CstPDFPage : PDFNode
	{	
		/// <summary>
		/// Writes the content operators that place an image on the page
		/// </summary>
		/// <param name="strFileName"> Source of the image </param>
		/// <param name="rectBox"> Rectangle in which the image is placed</param>
		/// <param name="bClip"> True if the image is clipped to rectClip </param>
		/// <param name="rectClip"> Clipping rectangle, also used as the reference for the rotation</param>
		/// <param name="docPermissions">Permissions of the document</param>
		/// <param name="measurementUnit"> Specifies the measurement unit used for the coordinates of the rectangles </param>
		/// <param name="flRotation"> Angle of rotation of the image </param>
		/// <param name="bStretch">Specifies if the image is scaled to rectBox</param>
		/// <param name="bCenter">Specifies if the image is centered in rectBox</param>
		/// <param name="newStream">Stream where the converted bytes needs to be written</param>		
		internal void WriteContent(string strFileName, RectangleF rectBox, bool bClip, RectangleF rectClip,
			Rotation docPermissions, PDFMeasurementUnit measurementUnit, float flRotation, bool bStretch, 
			bool bCenter, Stream newStream)
		
		{			
			PDFImage image;
			string strName;
			StringBuilder strbContent;

			// The check runs only when a Document is attached, so a page with no document skips
			// the permission test entirely.
			if(Document != null && !Document.security.allowModifyDoc)
				throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecryptor.Decrypt("npfmlbnmipdnnblnbbcofajopaapkogpmpnpgafaoplahpcbopjblpacoohcbpocnofd", 2022491567)));

			image = new PDFImage(strFileName, docPermissions, Style);
			image.ColorSpace = Style;
			image.ApplyCompression();
			// The image is passed by ref, so this call can swap in another instance. Everything
			// below uses whatever image it leaves, including its ResourceName.
			FindOrAddItem(ref image);

			strName = image.ResourceName.Trim();
			if(strName == null || strName.Length == 0)
			{
				// nameCounter is page state shared across calls, so each generated name uses a
				// number not handed out by earlier calls on this page.
				nameCounter++;
				strName = StringDecryptor.Decrypt("nknfnmeghllgljchmljhdlai", 685137243) + nameCounter;
				if(NameTable != null)
				{
					strName = StringDecryptor.Decrypt("fbcjfdjjpbakdahkecoklbfl", 1688506819) + nameCounter;
					// The counter advances and the name is rebuilt for as long as HasResource
					// reports false for the current candidate.
					while(!HasResource(strName))
					{
						nameCounter++;
						strName = StringDecryptor.Decrypt("gplogbdpaakpeoaafaiampoa", 1319496612) + nameCounter;
					}
				}
			}

			image.ResourceName = strName;
			strbContent = new StringBuilder();
			// Every later append follows this leading token, so the stream order is fixed:
			// transform, clip, placement, image name, closing token.
			strbContent.Append(" " + StringDecryptor.Decrypt("ieid", 50870231) + " ");

			// Negating and wrapping maps any angle into [0, 360). For example, 90 becomes -90,
			// then 270; 450 also becomes 270; -30 becomes 30.
			flRotation = -flRotation;
			flRotation = flRotation % 360;
			if(flRotation < 0)
				flRotation += 360;

			// A zero angle after wrapping (0, 360, -720 and so on) emits no matrix at all.
			if(flRotation != 0)
			{
				Matrix mtx = new Matrix(1f, 0f, 0f, 1f, 0f, 0f);
				float flClipX = PdfConverter.ConvertToPoints(measurementUnit, rectClip.X);
				float flClipY = PdfConverter.ConvertToPoints(measurementUnit, rectClip.Y);
				StringBuilder strbMatrix = new StringBuilder();
				double dblClipWidth = PdfConverter.ConvertToPoints(measurementUnit, rectClip.Width);
				double dblClipHeight = PdfConverter.ConvertToPoints(measurementUnit, rectClip.Height);

				//half of the diagonal of the clipping rectangle
				double dblRadius = Math.Sqrt(dblClipWidth * dblClipWidth + dblClipHeight * dblClipHeight) / 2d;
				double dblStartAngle = 0d;
				if(dblRadius != 0d)
					dblStartAngle = Math.Asin(dblClipHeight / (2d * dblRadius));
				double dblAngle = flRotation / 180f * 3.1415927f;

				// Worked case: a 30x40 pt clip gives radius 25 and cos/sin of the start angle
				// 0.6/0.8. At 270 degrees this gives dx = 15 - 20 = -5 and dy = -15 - 20 = -35. At
				// 0 degrees both are 0.
				double dblDx = dblRadius * Math.Cos(dblStartAngle) - dblRadius * Math.Cos(dblStartAngle + dblAngle);
				double dblDy = dblRadius * Math.Sin(dblStartAngle + dblAngle) - dblRadius * Math.Sin(dblStartAngle);

				mtx.Translate((float)dblDx, (float)dblDy);
				// The pivot flips the clip's Y from top-down page units to bottom-up PDF points
				// (PageHeight minus Y) and adds the page offsets. Rotating by -270 here has the
				// same effect as the caller's original +90.
				mtx.RotateAt(-flRotation, new PointF(flClipX + OffsetX, PageHeight - flClipY + OffsetY));

				int q = 0;
				// Matrix.Elements holds six values (m11, m12, m21, m22, dx, dy). Each is formatted
				// with the invariant culture so that decimal separators never depend on the
				// machine's locale.
				while(q < 6)
				{
					strbMatrix.Append(StringDecryptor.Decrypt("jgge", 2107524681) + mtx.Elements[q].ToString(StringDecryptor.Decrypt("bjcfmijfohaglhhgihogfhfh", 1526223457), PdfConstants.InvariantCulture));
					q++;
				}

				strbContent.Append(strbMatrix.ToString() + " " + StringDecryptor.Decrypt("lagncbnn", 395498920) + " ");
			}

			if(bClip)
			{
				// The clip rectangle is anchored at its top-left corner in PDF points.
				float flClipLeft = PdfConverter.ConvertToPoints(measurementUnit, rectClip.X) + OffsetX;
				float flClipTop = PdfConverter.ConvertYFromUnits(measurementUnit, rectClip.Y, PageHeight) + OffsetY;
				float flClipWidth = PdfConverter.ConvertToPoints(measurementUnit, rectClip.Width);
				float flClipHeight = PdfConverter.ConvertToPoints(measurementUnit, rectClip.Height);

				strbContent.Append(StringDecryptor.Decrypt("ckpk", 702787458) + flClipLeft.ToString(StringDecryptor.Decrypt("kpocfpfdhomdeodebokeonbf", 1621503690), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("hfak", 896901175) + flClipTop.ToString(StringDecryptor.Decrypt("djgdoindaieenhlekhcfhhjf", 1705195107), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("mehi", 1839630124) + flClipWidth.ToString(StringDecryptor.Decrypt("jjnhejeigilidicjaijjnhak", 865762665), PdfConstants.InvariantCulture));
				// The height is negated because PDF Y grows upward, so the rectangle extends down
				// from its top edge.
				strbContent.Append(StringDecryptor.Decrypt("ljim", 483248251) + (-flClipHeight).ToString(StringDecryptor.Decrypt("appgloghnnnhkneihnliencj", 47345600), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("pkbjopijoopjgkgkknnkkkelnjlliocm", 498766223));
			}

			// When stretching, the image fills rectBox exactly and its own pixel size is ignored.
			if(bStretch)
			{
				float flBoxWidth = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Width);
				strbContent.Append(" " + flBoxWidth.ToString(StringDecryptor.Decrypt("epafpohfboofonfglnmgindh", 502419652), PdfConstants.InvariantCulture));

				float flBoxHeight = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Height);
				strbContent.Append(StringDecryptor.Decrypt("fdeacelapccbmdjbjcac", 411960341) + flBoxHeight.ToString(StringDecryptor.Decrypt("eocbpnjbbnacomhclmocimfd", 1961431732), PdfConstants.InvariantCulture));

				float flBoxLeft = PdfConverter.ConvertToPoints(measurementUnit, rectBox.X) + OffsetX;
				strbContent.Append(" " + flBoxLeft.ToString(StringDecryptor.Decrypt("odmgjddhlckhicbifciiccpi", 1359375374), PdfConstants.InvariantCulture));

				// The bottom edge is the converted top minus the box height. For example, a top of
				// 700 pt with a 100 pt height places the bottom at 600.
				float flBoxBottom = PdfConverter.ConvertYFromUnits(measurementUnit, rectBox.Y, PageHeight) + OffsetY - PdfConverter.ConvertToPoints(measurementUnit, rectBox.Height);
				strbContent.Append(" " + flBoxBottom.ToString(StringDecryptor.Decrypt("lckggcbhibihfbphcbgipani", 1543989755), PdfConstants.InvariantCulture));
				strbContent.Append(" " + StringDecryptor.Decrypt("dfiakfpa", 980813808));
			}
			else
			{
				// When not stretching, the box is still written as a rectangle path first, using
				// the same top-left and negated-height layout as the clip.
				float flBoxLeft = PdfConverter.ConvertToPoints(measurementUnit, rectBox.X) + OffsetX;
				float flBoxTop = PdfConverter.ConvertYFromUnits(measurementUnit, rectBox.Y, PageHeight) + OffsetY;
				float flBoxWidth = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Width);
				float flBoxHeight = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Height);

				strbContent.Append(StringDecryptor.Decrypt("fmae", 562315429) + flBoxLeft.ToString(StringDecryptor.Decrypt("cfponegppdnpmdeajdlagdcb", 1172041506), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("leij", 1612355627) + flBoxTop.ToString(StringDecryptor.Decrypt("cdaknchkpbokmbfljbmlgbdm", 927244290), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("fooi", 575901381) + flBoxWidth.ToString(StringDecryptor.Decrypt("glnlblemdklmakcnnjjnkjao", 760200582), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("kpii", 966363354) + (-flBoxHeight).ToString(StringDecryptor.Decrypt("kddgfdkghcbhecihbcphobgi", 1230070538), PdfConstants.InvariantCulture));
				strbContent.Append(StringDecryptor.Decrypt("namamfdbmekbeabcidiciapclpfdgend", 1267403757));

				if(bCenter)
				{
					// The natural size in points is pixels * 72 / dpi. For example, 300 px at 150
					// dpi gives 144 pt. A zero resolution would yield infinity here.
					float flImageWidth = image.Width * 72 / image.HorizontalResolution;
					float flImageHeight = image.Height * 72 / image.VerticalResolution;
					float flLeft = PdfConverter.ConvertToPoints(measurementUnit, rectBox.X) + OffsetX;
					// The image's top is aligned to the box top, with a further 1 pt drop below
					// it.
					float flBottom = PdfConverter.ConvertYFromUnits(measurementUnit, rectBox.Y, PageHeight) - image.Height * 72 / image.VerticalResolution - 1f + OffsetY;
					float flCenterWidth = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Width);
					float flCenterHeight = PdfConverter.ConvertToPoints(measurementUnit, rectBox.Height);

					// Centring shifts by half of the spare space. A 200 pt box with a 144 pt image
					// moves right by 28 and down by 28. An image larger than the box gives
					// negative shifts, so it overhangs evenly on both sides.
					flLeft += (flCenterWidth - flImageWidth) / 2f;
					flBottom -= (flCenterHeight - flImageHeight) / 2f;

					strbContent.Append(StringDecryptor.Decrypt("nadi", 805667565) + flImageWidth.ToString(StringDecryptor.Decrypt("pohhkoohmnfijnmigndjdnkj", 124745663), PdfConstants.InvariantCulture));
					strbContent.Append(StringDecryptor.Decrypt("pncmmojmjnangohndnon", 1860289215));
					strbContent.Append(flImageHeight.ToString(StringDecryptor.Decrypt("mfflhfmljedmgekmdebnaein", 1335080236), PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("johi", 1423607753));
					strbContent.Append(flLeft.ToString(StringDecryptor.Decrypt("galebacfdpifappfnoggkong", 1434798806), PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("lehm", 1402062635));
					strbContent.Append(flBottom.ToString(StringDecryptor.Decrypt("akoaljfbnimbkidchikceibd", 748555888), PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("pbpmpfgnggnn", 456773375));
				}
				else
				{
					// Without centring, the image keeps its natural size and hangs from the box's
					// top-left corner, again with a 1 pt drop.
					float flImageWidth = image.Width * 72 / image.HorizontalResolution;
					float flImageHeight = image.Height * 72 / image.VerticalResolution;
					float flLeft = PdfConverter.ConvertToPoints(measurementUnit, rectBox.X) + OffsetX;
					float flBottom = PdfConverter.ConvertYFromUnits(measurementUnit, rectBox.Y, PageHeight) + OffsetY - image.Height * 72 / image.VerticalResolution - 1f;

					strbContent.Append(" " + flImageWidth.ToString(StringDecryptor.Decrypt("jnjdenaegmhedmoeamffnlmf", 493631913), PdfConstants.InvariantCulture)
						+ StringDecryptor.Decrypt("cahopaoompepjampgpca", 299362018)
						+ flImageHeight.ToString(StringDecryptor.Decrypt("mhachhhcjgocggfddgmdagde", 1273634892), PdfConstants.InvariantCulture)
						+ " " + flLeft.ToString(StringDecryptor.Decrypt("hocpcojpenaabnhaomoalmfb", 242152119), PdfConstants.InvariantCulture)
						+ " " + flBottom.ToString(StringDecryptor.Decrypt("pdkckdbdmcidjcpdgcgedcne", 653470223), PdfConstants.InvariantCulture)
						+ " " + StringDecryptor.Decrypt("hiofoifg", 1014390308));
				}
			}

			// The resource name is written with a leading slash as a PDF name, so it must match
			// the name stored on the image.
			strbContent.Append(" /" + strName + " " + StringDecryptor.Decrypt("amgiioni", 1045923452));
			strbContent.Append(" " + StringDecryptor.Decrypt("akhf", 1763333967));

			// The byte count passed is the StringBuilder's character count.
			newStream.Write(PdfConverter.StringToBytes(strbContent.ToString()), 0, strbContent.Length);
		}
	}
}
