using System;
using System.IO;
using System.Resources;
using System.Text;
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

    static string Hex(byte[] b)
    {
        return BitConverter.ToString(b).Replace("-", "");
    }
}
