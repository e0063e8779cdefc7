/*
 * Builds one text block of page drawing commands for a bitmap and writes it to the given stream.
 * The method first refuses the call when the owning document forbids changes, then wraps the
 * bitmap in a PDFImage, deduplicates it through FindOrAddItem and makes sure it has a resource
 * name. Next it appends, in a fixed order, an optional rotation matrix, an optional clip to
 * boundsRect, and the placement of the image: stretched, centred or anchored at the top-left of
 * destRect. Last it appends the named image and the closing token. Every number is formatted with
 * PdfConstants.InvariantCulture, so the output does not depend on the machine's locale.
 */
using System;
using System.Text;
using System.IO;
using System.Drawing;
using System.Drawing.Drawing2D;
using StringDecoder;

namespace Obretec.PDFOneCreate
{
	public abstract partial class CstPDFPage : PDFNode
	{
		/// <summary>
		/// All rectangles are in the given unit and are converted to points along the way.
		/// boundsRect is read only when angle is nonzero or clipToBounds is set, and center only
		/// when stretch is false.
		/// </summary>
		internal void WriteBitmapContent(Bitmap bitmap, RectangleF destRect,
			bool clipToBounds, RectangleF boundsRect,
			Rotation rotation, PDFMeasurementUnit unit,
			float angle, bool stretch, bool center,
			Stream stream)
		{
			PDFImage image;
			string name;
			StringBuilder content;
			Matrix matrix;
			StringBuilder elements;

			// The check runs before any resource is created. A page with no Document skips it.
			if (Document != null && !Document.security.allowModifyDoc)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString
					(StringDecryptor.Decrypt("aifjojmjlhdkakkkejbliiilcjplnggmphnmjienbilnkhcobijoohapbhhpehopahfa", 1184404786)));
			}

			image = new PDFImage(bitmap, rotation, Style);
			image.ColorSpace = Style;
			image.ApplyCompression();
			// image is passed by ref, so afterwards it may refer to a different instance. The
			// later reads of ResourceName, size and resolution all use whatever it then holds.
			FindOrAddItem(ref image);

			name = image.ResourceName.Trim();
			// A name is generated only when the image has none. An image already known keeps the
			// name it has.
			if (string.IsNullOrEmpty(name))
			{
				nameCounter++;
				name = StringDecryptor.Decrypt("eodoealooobpcnipdpppkoga", 740483986) + nameCounter;
				if (NameTable != null)
				{
					name = StringDecryptor.Decrypt("npmanbebhalblobcmajcdaad", 1948847275) + nameCounter;
					// The loop increments nameCounter and rebuilds the name until HasResource
					// returns true.
					while (!HasResource(name))
					{
						nameCounter++;
						name = StringDecryptor.Decrypt("ibhcidocccfdgamdhcdeobke", 2004625094) + nameCounter;
					}
				}
			}
			// Assigned in every case, so the trimmed form replaces any padded name.
			image.ResourceName = name;

			content = new StringBuilder();
			content.Append(" " + StringDecryptor.Decrypt("kkfa", 1603601721) + " ");

			// Flips the sign and folds the value into [0, 360). For example, 30 becomes -30 and
			// then 330, and -450 becomes 450 and then 90.
			angle = -angle;
			angle %= 360f;
			if (angle < 0f)
				angle += 360f;

			if (angle != 0f)
			{
				matrix = new Matrix(1, 0, 0, 1, 0, 0);
				float boundsX = PdfConverter.ConvertToPoints(unit, boundsRect.X);
				float boundsY = PdfConverter.ConvertToPoints(unit, boundsRect.Y);
				elements = new StringBuilder();
				double boundsWidth = PdfConverter.ConvertToPoints(unit, boundsRect.Width);
				double boundsHeight = PdfConverter.ConvertToPoints(unit, boundsRect.Height);
				// radius is half the diagonal of boundsRect, and startAngle is the angle of that
				// diagonal. For a 6 by 8 point box, radius is 5 and startAngle is asin(0.8), about
				// 0.927 rad.
				double radius = Math.Sqrt(boundsWidth * boundsWidth + boundsHeight * boundsHeight) / 2d;
				double startAngle = 0d;
				if (radius != 0d)
					startAngle = Math.Asin(boundsHeight / (2d * radius));
				double radians = angle / 180f * 3.1415927f;
				// The shift is how far the point (radius·cos startAngle, radius·sin startAngle)
				// moves when it is rotated by radians. With the 6 by 8 box and 90 degrees, shiftX
				// = 3 + 4 = 7 and shiftY = 3 − 4 = −1.
				double shiftX = radius * Math.Cos(startAngle) - radius * Math.Cos(startAngle + radians);
				double shiftY = radius * Math.Sin(startAngle + radians) - radius * Math.Sin(startAngle);
				matrix.Translate((float)shiftX, (float)shiftY);
				// Passing -angle undoes the earlier sign flip. The pivot y is measured from
				// PageHeight, and both pivot coordinates include the page offsets.
				matrix.RotateAt(-angle, new PointF(boundsX + OffsetX,
					PageHeight - boundsY + OffsetY));
				// Matrix.Elements holds six values, which are written in order, each after the
				// same prefix.
				for (int index = 0; index < 6; index++)
				{
					elements.Append(StringDecryptor.Decrypt("abll", 1235204848) +
						matrix.Elements[index].ToString(StringDecryptor.Decrypt("kckpfcbahbiaebpabbgboanb", 1159854586),
						PdfConstants.InvariantCulture));
				}
				content.Append(elements.ToString() + " " +
					StringDecryptor.Decrypt("aichhijh", 2115269149) + " ");
			}

			// These four values are written in the same pattern as the non-stretch destination
			// block, with the height negated.
			if (clipToBounds)
			{
				float clipX = PdfConverter.ConvertToPoints(unit, boundsRect.X) + OffsetX;
				float clipY = PdfConverter.ConvertYFromUnits(unit, boundsRect.Y, PageHeight) + OffsetY;
				float clipWidth = PdfConverter.ConvertToPoints(unit, boundsRect.Width);
				float clipHeight = PdfConverter.ConvertToPoints(unit, boundsRect.Height);
				content.Append(StringDecryptor.Decrypt("ffmm", 101829685) +
					clipX.ToString(StringDecryptor.Decrypt("boocmnfdommdlmdeimkefmbf", 1627598513),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("denp", 467336483) +
					clipY.ToString(StringDecryptor.Decrypt("mcekhclkjbclgbjldbamabhm", 1225106428),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("edof", 2031181332) +
					clipWidth.ToString(StringDecryptor.Decrypt("kcdmfckmhbbnebinbbpnoago", 1404027642),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("agce", 1105805888) +
					(-clipHeight).ToString(StringDecryptor.Decrypt("nnnjinekkmlkhmclemjlbmam", 787455405),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("ammapaebppkbhlbcloicllpcokgdjpnd", 858852512));
			}

			// In stretch mode the image size comes from destRect alone, so the bitmap's own
			// resolution is ignored.
			if (stretch)
			{
				content.Append(" " + PdfConverter.ConvertToPoints(unit, destRect.Width).ToString
					(StringDecryptor.Decrypt("oinfjieglhlgihchfhjhchai", 1631018334),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("ijgdfkndcjeepjlemicf", 1587623544) +
					PdfConverter.ConvertToPoints(unit, destRect.Height).ToString
					(StringDecryptor.Decrypt("dglcofcdafjdneaekeheheoe", 1179200307),
					PdfConstants.InvariantCulture));
				content.Append(" " + (PdfConverter.ConvertToPoints(unit, destRect.X) + OffsetX).ToString
					(StringDecryptor.Decrypt("adfflcmfnbdgkbkghbbhebih", 1390302464),
					PdfConstants.InvariantCulture));
				// The y written is the converted top edge minus the height.
				content.Append(" " + (PdfConverter.ConvertYFromUnits(unit, destRect.Y, PageHeight) + OffsetY -
					PdfConverter.ConvertToPoints(unit, destRect.Height)).ToString
					(StringDecryptor.Decrypt("nejlieamkdhmhdomedfnbdmn", 180402461),
					PdfConstants.InvariantCulture));
				content.Append(" " + StringDecryptor.Decrypt("pjhhgkoh", 800159548));
			}
			else
			{
				// This clip to destRect is always appended when stretch is false, so the image
				// cannot spill past destRect.
				float destX = PdfConverter.ConvertToPoints(unit, destRect.X) + OffsetX;
				float destY = PdfConverter.ConvertYFromUnits(unit, destRect.Y, PageHeight) + OffsetY;
				float destWidth = PdfConverter.ConvertToPoints(unit, destRect.Width);
				float destHeight = PdfConverter.ConvertToPoints(unit, destRect.Height);
				content.Append(StringDecryptor.Decrypt("jmio", 909568169) +
					destX.ToString(StringDecryptor.Decrypt("hgbhcgihefphbfgioenileej", 1453224247),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("gcbj", 2030276870) +
					destY.ToString(StringDecryptor.Decrypt("dlgaoknaakebnjlbkjcchjjc", 2121008771),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("pbdf", 1812943615) +
					destWidth.ToString(StringDecryptor.Decrypt("oibpjiiplhppihgafhnacheb", 306901342),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("hkhn", 1375328135) +
					(-destHeight).ToString(StringDecryptor.Decrypt("jlfnelmngkdodkkoakbpnjip", 1709692297),
					PdfConstants.InvariantCulture));
				content.Append(StringDecryptor.Decrypt("obaenghenfoefbffjemfjbdgmakghfbh", 1709916158));

				// Converts pixels to points at 72 per inch. For example, 300 pixels at 150 dpi
				// gives 144 points. A zero resolution would give an infinite or undefined size.
				float imageWidth = image.Width * 72 / image.HorizontalResolution;
				float imageHeight = image.Height * 72 / image.VerticalResolution;
				if (center)
				{
					float imageX = PdfConverter.ConvertToPoints(unit, destRect.X) + OffsetX;
					// The extra 1 point is also subtracted in the non-centred branch below.
					float imageY = PdfConverter.ConvertYFromUnits(unit, destRect.Y, PageHeight) + OffsetY - imageHeight - 1f;
					// Centring splits the leftover space. A 200-point box holding a 100-point
					// image moves it right by 50, and y moves down by half the height gap. If the
					// image is larger, the result is negative and the image overhangs equally on
					// both sides, within the clip.
					imageX += (destWidth - imageWidth) / 2f;
					imageY -= (destHeight - imageHeight) / 2f;
					content.Append(StringDecryptor.Decrypt("edfh", 1609659668) +
						imageWidth.ToString(StringDecryptor.Decrypt("cekpndbapciamcpajcgbgcnb", 932379154),
						PdfConstants.InvariantCulture));
					content.Append(StringDecryptor.Decrypt("odcclejcidadfehdcdod", 1820140062));
					content.Append(imageHeight.ToString(StringDecryptor.Decrypt("fecpaejpcdaapchamcoajcfb", 1802498581),
						PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("hdbl", 923119895));
					content.Append(imageX.ToString(StringDecryptor.Decrypt("kfbdffidhepdeegebeneodef", 101593386),
						PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("lnii", 845646011));
					content.Append(imageY.ToString(StringDecryptor.Decrypt("omgnjmnnlleoilloflcpcljp", 1411045022),
						PdfConstants.InvariantCulture) + StringDecryptor.Decrypt("mfgkmjnkdkel", 1884530236));
				}
				else
				{
					// Without centring, the image keeps its natural size with its top-left at
					// destRect's corner.
					content.Append(" " + imageWidth.ToString(StringDecryptor.Decrypt("ioogdofhfnmhcndipmkimmbj", 736325304),
						PdfConstants.InvariantCulture) +
						StringDecryptor.Decrypt("pmcpmnjpjmaagnhadmoa", 618721967) +
						imageHeight.ToString(StringDecryptor.Decrypt("cgemnflmpecnmejnjeaogeho", 435602482),
						PdfConstants.InvariantCulture) + " " +
						(PdfConverter.ConvertToPoints(unit, destRect.X) + OffsetX).ToString
						(StringDecryptor.Decrypt("egblpfilbfploegmlenmieen", 763932980),
						PdfConstants.InvariantCulture) + " " +
						(PdfConverter.ConvertYFromUnits(unit, destRect.Y, PageHeight) + OffsetY - imageHeight - 1f).ToString
						(StringDecryptor.Decrypt("jpjjepakgohkdookaoflnnml", 1003133385),
						PdfConstants.InvariantCulture) + " " +
						StringDecryptor.Decrypt("faopmafa", 79560098));
				}
			}

			// The leading slash and the name refer to the resource assigned above, so the name
			// must not be changed after this point.
			content.Append(" /" + name + " " + StringDecryptor.Decrypt("fkomnmfn", 571919969));
			content.Append(" " + StringDecryptor.Decrypt("ceha", 2092107505));
			// The count passed to Write is content.Length, the number of characters in the built
			// string.
			stream.Write(PdfConverter.StringToBytes(content.ToString()), 0, content.Length);
		}
	}
}
