' Stand-in for Microsoft Word (a host program, not rebuilt): CreateObject("Word.Application") makes
' this class. A template is a text file with «field» markers; the mail merge replaces them with the
' values of the data file that it is handed, one section per data record, and SaveAs writes the
' text; printing (PrintOut) only logs. Only the members that CLE__WORD calls.

<System.Runtime.InteropServices.ProgId("Word.Application")>
Public Class WordApplication
    Public ReadOnly Version As String = "16.0"
    Public ReadOnly Documents As New WordDocuments(Me)
    Public ActiveDocument As WordDocument
    Private bVisible As Boolean

    ''' <summary>Showing Word to edit the documents: there is no Word here, so it is only logged.</summary>
    Public Property Visible As Boolean
        Get
            Return bVisible
        End Get
        Set(value As Boolean)
            bVisible = value
            If value Then CLE__APP.ScriviLog("Word: documenti aperti per la modifica: " & String.Join(", ", Documents.Aperti.Select(Function(d) d.FullName)))
        End Set
    End Property

    Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
        Documents.Aperti.Clear()
    End Sub
End Class

Public Class WordDocuments
    Friend ReadOnly Aperti As New List(Of WordDocument)
    Private ReadOnly oWord As WordApplication

    Friend Sub New(ByVal oApp As WordApplication)
        oWord = oApp
    End Sub

    ''' <summary>A new document on the template.</summary>
    Public Function Add(Optional ByVal Template As Object = Nothing) As WordDocument
        Return Apri(New WordDocument(oWord, If(Template Is Nothing, "", File.ReadAllText(CStr(Template)))))
    End Function

    ''' <summary>An existing document.</summary>
    Public Function Open(ByVal FileName As Object) As WordDocument
        Return Apri(New WordDocument(oWord, File.ReadAllText(CStr(FileName))) With {.FullName = CStr(FileName)})
    End Function

    Friend Function Apri(ByVal oDoc As WordDocument) As WordDocument
        Aperti.Add(oDoc)
        oWord.ActiveDocument = oDoc
        Return oDoc
    End Function
End Class

Public Class WordDocument
    Public Text As String
    Public FullName As String = ""
    Public ReadOnly MailMerge As WordMailMerge
    Friend ReadOnly oWord As WordApplication

    Friend Sub New(ByVal oApp As WordApplication, ByVal strTesto As String)
        oWord = oApp
        Text = strTesto
        MailMerge = New WordMailMerge(Me)
    End Sub

    ''' <summary>Writes the text to the file (a PDF request writes the same text under its name).</summary>
    Public Sub SaveAs(ByVal FileName As Object, Optional ByVal FileFormat As Object = Nothing)
        FullName = CStr(FileName)
        File.WriteAllText(FullName, Text)
    End Sub

    ''' <summary>Prints on the default printer: the printer stand-in only logs it.</summary>
    Public Sub PrintOut()
        CLE__APP.ScriviLog("Stampa su stampante predefinita: " & If(FullName <> "", FullName, "documento senza nome"))
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        oWord.Documents.Aperti.Remove(Me)
    End Sub
End Class

Public Class WordMailMerge
    Private ReadOnly oDoc As WordDocument
    Private strDati As String = ""

    Friend Sub New(ByVal oDocumento As WordDocument)
        oDoc = oDocumento
    End Sub

    ''' <summary>The data file: a header line of field names, then one line per record, tab separated.</summary>
    Public Sub OpenDataSource(ByVal Name As Object)
        strDati = CStr(Name)
    End Sub

    ''' <summary>Merges every record into a new document, one section per record (sections end with a page break).</summary>
    Public Sub Execute(Optional ByVal Pause As Object = Nothing)
        Dim aRighe() As String = File.ReadAllLines(strDati)
        Dim aCampi() As String = aRighe(0).Split(ControlChars.Tab)
        Dim sb As New Text.StringBuilder
        For r As Integer = 1 To aRighe.Length - 1
            Dim aValori() As String = aRighe(r).Split(ControlChars.Tab)
            Dim strSezione As String = oDoc.Text
            For c As Integer = 0 To aCampi.Length - 1
                strSezione = strSezione.Replace("«" & aCampi(c) & "»", aValori(c))
            Next
            If r > 1 Then sb.Append(ControlChars.FormFeed)
            sb.Append(strSezione)
        Next
        oDoc.oWord.Documents.Apri(New WordDocument(oDoc.oWord, sb.ToString))
    End Sub
End Class
