using System;
using System.Collections;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Resources;
using System.Text;
using System.Threading;
using Obretec.PDFOneCreate;
using Xunit;

public class LibraryTests
{
    // The document class PDFDocument checks its licence in its constructor and the stand-in
    // validators refuse every key. Its message text comes from the library's resources, whose
    // base name is a hidden string, so the refusal surfaces as the missing resource lookup.
    [Fact]
    public void NewPDFDocumentIsRefused()
    {
        Assert.Throws<MissingManifestResourceException>(() => new PDFDocument());
    }

    // Helvetica widths H=722 e=556 l=222 l=222 o=556 per 1000 em: 2278 * 10 / 1000 points.
    [Fact]
    public void StandardFontMeasuresText()
    {
        PDFFont font = new PDFFont(StdType1Font.Helvetica, 10);
        Assert.Equal(22.78f, font.GetTextWidth("Hello", PDFMeasurementUnit.Points), 3);
    }

    // Expected values follow the standard security handler (revision 2, 40-bit RC4):
    // ID = MD5(file name + creation time), O = RC4(MD5(pad(owner))[0..5], pad(user)),
    // U = RC4(MD5(pad(user) + O + P + ID)[0..5], pad("")), computed independently.
    [Fact]
    public void StandardSecurityHandlerKeys()
    {
        PdfEncryptor enc = new PdfEncryptor("f.pdf", "t", "owner", "user", PDFEncryptionLevel.Level40Bit, (PDFUserPermissions)0);
        Assert.Equal("D464B8AA8B202D50119A25EF97B81F90", Hex(enc.FileId));
        Assert.Equal("94E8094419662A774442FB072E3D9F19E9D130EC09A4D0061E78FE920F7AB62F", Hex(enc.OwnerKey));
        Assert.Equal("833EC2F4D552E52AC7E1611BECCA77481B87185E1008FBD0ED2FDC50BAB76B82", Hex(enc.UserKey));

        PdfEncryptor reader = new PdfEncryptor(enc.OwnerKey, enc.UserKey, enc.FileId, PDFEncryptionLevel.Level40Bit, enc.PermissionBits);
        Assert.False(reader.Authenticate("wrong"));
        Assert.True(reader.Authenticate("user"));

        // A 32-character user password has no padding; the owner password still opens it.
        enc = new PdfEncryptor("f.pdf", "t", "owner", "abcdefghijklmnopqrstuvwxyz012345", PDFEncryptionLevel.Level40Bit, (PDFUserPermissions)0);
        reader = new PdfEncryptor(enc.OwnerKey, enc.UserKey, enc.FileId, PDFEncryptionLevel.Level40Bit, enc.PermissionBits);
        Assert.True(reader.Authenticate("owner"));
    }

    // PDF 1.7 7.3.4.2: \ddd in a literal string is an octal character code; \101 is 'A'.
    [Fact]
    public void OctalEscapeInLiteralString()
    {
        Assert.Equal("A", PdfString2.Parse(Encoding.ASCII.GetBytes("(\\101)")).ToString());
        Assert.Equal("A", PdfString2.ParseLiteral("(\\101)"));
    }

    // PDF 1.7 7.5.8.3: with /W [1 1 2] each cross-reference entry is 1 + 1 + 2 bytes, type
    // first (free, in use, in an object stream); 7.5.7: an object stream carries /N.
    [Fact]
    public void CrossReferenceAndObjectStreamsFollowTheirLayout()
    {
        PDFDocument doc = TestDocument.Create();
        doc.offsetArray = new ArrayList { 0L, 15L, 100L, 0L };
        doc.generations = new ArrayList { 0, 0, 0, 0 };
        doc.objStreamId = new Hashtable { { 3, 2 } };
        doc.objStreamPos = new Hashtable { { 3, 0 } };
        doc.objectRun = 4;
        doc.crossRefStream = new XRefStream();
        doc.trailerDict = new PDFDictionary(new Hashtable());
        doc.writer = new PdfWriter(new MemoryStream());
        doc.writer.WrittenObjects = new Hashtable();
        doc.WriteCrossReferenceStream();
        byte[] entries = new byte[16];
        Array.Copy(doc.crossRefStream.Stream.ToArray(), entries, 16);
        Assert.Equal(new byte[] { 0, 0, 0xFF, 0xFF, 1, 15, 0, 0, 1, 100, 0, 0, 2, 2, 0, 0 }, entries);

        // 7.5.4: the table has one 20-byte entry per counted object; a slot without an offset is free.
        XRefTable table = new XRefTable(new ArrayList { 0L, -1L, 100L }, new ArrayList { 0, 0, 0 }, new ArrayList { false, true, true }, new PDFDictionary(new Hashtable()));
        PdfWriter tableWriter = new PdfWriter(new MemoryStream());
        table.WriteEntries(tableWriter, 0);
        tableWriter.Writer.Flush();
        Assert.Contains("0 3\r\n0000000000 65535 f\r\n0000000000 65535 f\r\n0000000100 00000 n\r\n", Encoding.ASCII.GetString(((MemoryStream)tableWriter.Writer.BaseStream).ToArray()));

        ObjectStreamBuilder builder = new ObjectStreamBuilder();
        builder.ObjectCount = 3;
        builder.SetStreamData(new MemoryStream());
        Assert.Equal(3, ((PDFInteger)builder.SourceStream.StreamDict.GetValue(new PDFName("N"))).GetInt());
    }

    // C6 is 114 x 162 mm and SuperA/A+ 227 x 356 mm, in points; a page 8.5 inches wide is 612.
    [Fact]
    public void PaperSizesInPoints()
    {
        Assert.Equal(114 * 2.8346457f, CstPDFPage.GetPaperWidth(System.Drawing.Printing.PaperKind.C6Envelope), 2);
        Assert.Equal(162 * 2.8346457f, CstPDFPage.GetPaperHeight(System.Drawing.Printing.PaperKind.C6Envelope), 2);
        Assert.Equal(356 * 2.8346457f, CstPDFPage.GetPaperHeight(System.Drawing.Printing.PaperKind.APlus), 2);
        Assert.Equal(612f, new LetterInInches().PageWidth, 2);
    }

    class LetterInInches : CstPDFPage
    {
        public LetterInInches() : base(8.5f, 11f, PDFMeasurementUnit.Inches) { }
    }

    // A FlateDecode stream written by another zlib reads back, and the library's own output
    // round-trips.
    [Fact]
    public void CompressedStreamReadsBack()
    {
        byte[] zlib = { 0x78, 0x9C, 0x73, 0x0A, 0x51, 0xD0, 0x77, 0x33, 0x54, 0x30, 0x34, 0x52, 0x08, 0x49, 0x53, 0xD0, 0xF0, 0x48, 0xCD, 0xC9, 0xC9, 0xD7, 0x54, 0x08, 0xC9, 0x52, 0x70, 0x0D, 0x01, 0x00, 0x54, 0xA9, 0x06, 0xB6 };
        MemoryStream plain = new MemoryStream();
        PdfStreamCompressor.DecompressStream(new MemoryStream(zlib), plain);
        Assert.Equal("BT /F1 12 Tf (Hello) Tj ET", Encoding.ASCII.GetString(plain.ToArray()));

        MemoryStream packed = new MemoryStream();
        PdfStreamCompressor.CompressStream(plain, packed, PDFCompressionLevel.Best);
        MemoryStream back = new MemoryStream();
        PdfStreamCompressor.DecompressStream(packed, back);
        Assert.Equal(plain.ToArray(), back.ToArray());
    }

    [Fact]
    public void PagesAreAddedAndCounted()
    {
        PDFDocument doc = TestDocument.Create();
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        Assert.Equal(2, doc.GetPageCount());
        Assert.Equal(1, doc.CurrentPageNo);

        // A first page placed at index 1, then one appended.
        doc = TestDocument.Create();
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points), 1);
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        Assert.Equal(2, doc.GetPageCount());
    }

    // Names are keys by their text: "Aa" and "BB" share a hash code but are two entries.
    [Fact]
    public void NamesThatShareAHashCodeAreDifferentKeys()
    {
        Hashtable dict = new Hashtable();
        dict[new PDFName("Aa")] = new PDFInteger(1);
        dict[new PDFName("BB")] = new PDFInteger(2);
        Assert.Equal(2, dict.Count);
    }

    // The library writes the string of a text object itself; the operators and the font
    // resource name around it are hidden strings and come out as their encrypted text.
    [Fact]
    public void TextInStandardFontGoesToPageContent()
    {
        PDFDocument doc = TestDocument.Create();
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        doc.WriteText("Hello", new PDFFont(StdType1Font.Helvetica, 12), 1, 1);
        string content = Encoding.ASCII.GetString(doc.GetPage(1).ContentStream.Stream.ToArray());
        Assert.Contains("(Hello)", content);
        Assert.Contains("Helvetica", content);

        // Text written at the cursor moves it on, so the next text does not overlap.
        float x = doc.GetPage(1).CursorPosX;
        doc.WriteText("Hello", new PDFFont(StdType1Font.Helvetica, 10));
        Assert.True(doc.GetPage(1).CursorPosX > x);

        // Text with a line break is refused, not dropped in silence.
        Assert.Throws<PDFException>(() => doc.WriteText("Hello\r\nWorld", 1, 1));
    }

    // A line-to carries its operator, and a custom dash keeps its fractions (8.4.3.6).
    [Fact]
    public void PathOperatorsInPageContent()
    {
        PDFPage page = new PDFPage(612, 792, PDFMeasurementUnit.Points);
        page.MoveTo(10, 20, PDFMeasurementUnit.Points);
        Assert.Equal(" 10 772 l", Encoding.ASCII.GetString(page.ContentStream.Stream.ToArray()));

        System.Drawing.Pen pen = new System.Drawing.Pen(System.Drawing.Color.Black);
        pen.DashPattern = new float[] { 0.5f, 3f };
        Assert.Contains("[ 0.50 3.00 ] 0 d", page.BuildDrawCommand(false, true, null, pen, ToggleState.Off));

        // A quarter circle of radius 100 from (200, 100) to (100, 0): each control point lies
        // 4/3 tan(22.5 degrees) * 100 = 55.2285 along the tangent.
        page = new PDFPage(612, 792, PDFMeasurementUnit.Points);
        page.AppendArc(0, 0, 200, 200, 0, 90, PDFMeasurementUnit.Points);
        Assert.Contains(" 200.0000 747.2285 155.2285 792.0000 100.0000 792.0000", Encoding.ASCII.GetString(page.ContentStream.Stream.ToArray()));
    }

    // An image saved as baseline JPEG is declared with the JPEG filter, DCTDecode, and a
    // clone of a CMYK image stays CMYK.
    [Fact]
    public void ImagesDeclareTheirFilterAndColourSpace()
    {
        PDFImage image = new PDFImage(new System.Drawing.Bitmap(4, 4), Rotation.Degrees90, ToggleState.Off);
        image.ApplyCompression();
        Assert.Equal("DCTDecode", ((PDFName)image.ImageStream.StreamDict.GetValue(new PDFName("Filter"))).name);

        image = new PDFImage(new System.Drawing.Bitmap(4, 4), Rotation.Degrees0, ToggleState.On).Clone();
        image.ApplyCompression();
        Assert.Equal("DeviceCMYK", ((PDFName)image.ImageStream.StreamDict.GetValue(new PDFName("ColorSpace"))).name);
    }

    // A string or stream object written twice, as a shared object is, comes out the same both times.
    [Fact]
    public void EncryptedObjectsWrittenTwiceAreTheSame()
    {
        PdfWriter writer = new PdfWriter(new MemoryStream());
        writer.EncryptionState = new PdfEncryptor("f.pdf", "t", "owner", "user", PDFEncryptionLevel.Level40Bit, (PDFUserPermissions)0);
        writer.IsEncrypted = true;
        PdfString text = new PdfString("Hello");
        text.Write(writer);
        text.Write(writer);
        writer.Writer.Flush();
        byte[] written = ((MemoryStream)writer.Writer.BaseStream).ToArray();
        Assert.Equal(written.Length / 2, Array.IndexOf(written, (byte)'(', 1));
        Assert.Equal(Encoding.ASCII.GetString(written, 0, written.Length / 2), Encoding.ASCII.GetString(written, written.Length / 2, written.Length / 2));

        ((MemoryStream)writer.Writer.BaseStream).SetLength(0);
        PDFStream stream = new PDFStream();
        stream.Stream.Write(Encoding.ASCII.GetBytes("Hello"), 0, 5);
        stream.Write(writer);
        stream.Write(writer);
        writer.Writer.Flush();
        written = ((MemoryStream)writer.Writer.BaseStream).ToArray();
        Assert.Equal(Encoding.ASCII.GetString(written, 0, written.Length / 2), Encoding.ASCII.GetString(written, written.Length / 2, written.Length / 2));
    }

    // LZW (PDF 1.7 7.4.4): codes start at 9 bits and widen at 511, 1023 and 2047 table entries.
    [Fact]
    public void LzwStreamsDecode()
    {
        // Bytes of every value round-trip through the library's own coder.
        byte[] data = { 0x41, 0xC8, 0xFF, 0x41, 0xC8, 0xFF, 0x80 };
        MemoryStream packed = new MemoryStream();
        LzwCodec.Compress(data, packed);
        MemoryStream plain = new MemoryStream();
        LzwCodec.Decompress(new MemoryStream(packed.ToArray()), plain);
        Assert.Equal(data, plain.ToArray());

        // A clear code after the codes widened to 10 bits: the next codes are 9 bits again.
        var codes = new System.Collections.Generic.List<int[]>();
        for (int j = 1; j <= 254; j++)
            codes.Add(new[] { 'A', 9 });
        codes.Add(new[] { 256, 10 });
        codes.AddRange(new[] { new[] { 'C', 9 }, new[] { 'A', 9 }, new[] { 257, 9 } });
        plain = new MemoryStream();
        LzwCodec.Decompress(PackCodes(codes), plain);
        Assert.Equal(new string('A', 254) + "CA", Encoding.ASCII.GetString(plain.ToArray()));

        // The table full at 4095 entries starts over, with 9-bit codes.
        codes.Clear();
        for (int j = 1; j <= 3838; j++)
            codes.Add(new[] { 'A', j <= 254 ? 9 : j <= 766 ? 10 : j <= 1790 ? 11 : 12 });
        codes.AddRange(new[] { new[] { 'B', 9 }, new[] { 257, 9 } });
        plain = new MemoryStream();
        LzwCodec.Decompress(PackCodes(codes), plain);
        Assert.Equal(new string('A', 3838) + "B", Encoding.ASCII.GetString(plain.ToArray()));
    }

    // Each code, written high bit first in its width; the last byte is padded with zeros.
    static MemoryStream PackCodes(System.Collections.Generic.List<int[]> codes)
    {
        StringBuilder bits = new StringBuilder();
        foreach (int[] code in codes)
            bits.Append(Convert.ToString(code[0], 2).PadLeft(code[1], '0'));
        while (bits.Length % 8 != 0)
            bits.Append('0');
        byte[] data = new byte[bits.Length / 8];
        for (int i = 0; i < data.Length; i++)
            data[i] = Convert.ToByte(bits.ToString(i * 8, 8), 2);
        return new MemoryStream(data);
    }

    // Objects of a read document: a pooled object number is recorded, so a reference cycle
    // stops, and both page-number lookups count pages from one.
    [Fact]
    public void ObjectNumbersOfAReadDocument()
    {
        PDFDocument doc = TestDocument.Create();
        doc.AddToUnknownObjPool(doc, 7);
        Assert.True(((Hashtable)doc.unknownObjPool[doc]).ContainsKey(7));

        doc.pageMap = new ArrayList { 10, 20 };
        Assert.Equal(2, doc.GetPageNumberFromOldObjNum(new XRefEntry(0, 0, 20)));
        Assert.Equal(2, doc.GetPageNumberFromOldObjNum(20));
    }

    // Only the plain parts of the file are asserted (header, xref table, trailer, startxref,
    // %%EOF): names and keys hidden behind StringDecryptor come out as their encrypted text.
    // A page with text drawn on it stops at CstPDFPage.Attach.cs:211, where the hidden font
    // resource name equals the hidden ProcSet name (both come out as "").
    [Fact]
    public void DocumentSavesToFile()
    {
        string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".pdf");
        PDFDocument doc = TestDocument.Create();
        doc.Version = PDFVersion.V1_4;
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        doc.Save(file);

        string pdf = Encoding.ASCII.GetString(File.ReadAllBytes(file));
        File.Delete(file);
        Assert.StartsWith("%PDF-1.4", pdf);
        Assert.Contains("xref\r\n0 ", pdf);
        Assert.Contains("trailer\r\n", pdf);
        Assert.EndsWith("startxref\r\n" + pdf.IndexOf("xref\r\n0 ") + "\r\n%%EOF\r\n", pdf);
    }

    // A tiny SMTP sink on a free local port collects the message Save sends when EmailAfterSave
    // is set. The body is set because Mono's SmtpClient fails on a message with attachments and
    // no body.
    [Fact]
    public void EmailAfterSaveDeliversTheFile()
    {
        TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        string received = null;
        Thread sink = new Thread(() => received = ReceiveOneMail(listener));
        sink.Start();

        string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".pdf");
        PDFDocument doc = TestDocument.Create();
        doc.AddPage(new PDFPage(612, 792, PDFMeasurementUnit.Points));
        doc.EmailAfterSave = true;
        doc.Email.From = "shop@example.com";
        doc.Email.To = "owner@example.com";
        doc.Email.Subject = "Estimate";
        doc.Email.Body = "Attached.";
        doc.Email.Host = "127.0.0.1";
        doc.Email.Port = ((IPEndPoint)listener.LocalEndpoint).Port;
        doc.Save(file);
        sink.Join(10000);
        listener.Stop();
        byte[] saved = File.ReadAllBytes(file);
        File.Delete(file);

        Assert.Contains("Subject: Estimate", received);
        string attachment = received.Substring(received.IndexOf("filename=" + Path.GetFileName(file)));
        attachment = attachment.Substring(attachment.IndexOf('\n'), attachment.IndexOf("--") - attachment.IndexOf('\n'));
        Assert.Equal(saved, Convert.FromBase64String(attachment.Replace("\r", "").Replace("\n", "")));
        // The default version 1.5 ends in a cross-reference stream, framed by plain keywords.
        Assert.Contains(">>stream\n", Encoding.ASCII.GetString(saved));
    }

    static string ReceiveOneMail(TcpListener listener)
    {
        using (TcpClient client = listener.AcceptTcpClient())
        {
            StreamReader input = new StreamReader(client.GetStream(), Encoding.ASCII);
            StreamWriter output = new StreamWriter(client.GetStream(), Encoding.ASCII) { AutoFlush = true, NewLine = "\r\n" };
            StringBuilder data = new StringBuilder();
            output.WriteLine("220 localhost");
            string line;
            while ((line = input.ReadLine()) != null)
            {
                if (line.StartsWith("DATA"))
                {
                    output.WriteLine("354 go ahead");
                    while ((line = input.ReadLine()) != null && line != ".")
                        data.AppendLine(line);
                    output.WriteLine("250 OK");
                }
                else if (line.StartsWith("QUIT"))
                {
                    output.WriteLine("221 bye");
                    break;
                }
                else
                    output.WriteLine("250 OK");
            }
            return data.ToString();
        }
    }

    static string Hex(byte[] b)
    {
        return BitConverter.ToString(b).Replace("-", "");
    }
}
