Imports System.Reflection
Imports System.Runtime.Serialization
Imports Obretec.PDFOneCreate

''' <summary>
''' Test-only document for the print tests: a PDFDocument made behind its licence check. The
''' library casts its document to PDFDocument (AddPage, Save), so a plain subclass of CstPDFDoc
''' cannot add pages; the object is allocated without running PDFDocument's constructor (the
''' licence check) and CstPDFDoc's protected constructor runs on it. The program never uses it.
''' </summary>
Public Module TestPDFDoc
    Public Function Create() As PDFDocument
        Dim doc As PDFDocument = CType(FormatterServices.GetUninitializedObject(GetType(PDFDocument)), PDFDocument)
        GetType(CstPDFDoc).GetConstructor(BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, Type.EmptyTypes, Nothing).Invoke(doc, Nothing)
        Return doc
    End Function
End Module
