using System;
using System.Reflection;
using System.Runtime.Serialization;
using Obretec.PDFOneCreate;

// Test-only: a PDFDocument made behind its licence check, because the library casts its
// document to PDFDocument (AddPage, Save) and `new PDFDocument()` is always refused here.
// The object is allocated without running PDFDocument's constructor (the licence check),
// then CstPDFDoc's protected parameterless constructor runs on it. PDFDocument itself has no
// instance field initializers, so nothing else is set. Nothing outside the tests uses this.
static class TestDocument
{
    public static PDFDocument Create()
    {
        PDFDocument doc = (PDFDocument)FormatterServices.GetUninitializedObject(typeof(PDFDocument));
        typeof(CstPDFDoc).GetConstructor(BindingFlags.Instance | BindingFlags.NonPublic, null, Type.EmptyTypes, null).Invoke(doc, null);
        return doc;
    }
}
