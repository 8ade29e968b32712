' Start of the shell stand-in:
'   mono Shell.exe <window> <company> <calling program> "<query>" [strPar3=...] [dPar1=...] [bPar1=...] [db=<file>] [dir=<folder>]
' The company database file (db=, default <folder>/sytavan.db) is created from schema.sql and the
' demo rows when missing; the working folder (dir=, default ./sytavan) holds templates and documents.

Public Module CLN__MAIN
    Public Function Main(ByVal aArgs() As String) As Integer
        If aArgs.Length < 2 Then
            Console.Error.WriteLine("uso: Shell.exe <finestra> <ditta> [programma chiamante] [query] [strParN=..] [dParN=..] [bParN=..] [db=..] [dir=..]")
            Return 2
        End If
        Dim oPar As New CLE__CLDP With {.Ditta = aArgs(1)}
        Dim dicOpz As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim aPos As New List(Of String)
        For Each strArg As String In aArgs.Skip(2)
            Dim nUg As Integer = strArg.IndexOf("="c)
            If nUg > 0 AndAlso Not strArg.Substring(0, nUg).Contains(" ") Then dicOpz(strArg.Substring(0, nUg)) = strArg.Substring(nUg + 1) Else aPos.Add(strArg)
        Next
        If aPos.Count > 0 Then oPar.strPar1 = aPos(0)
        If aPos.Count > 1 Then oPar.strPar2 = aPos(1)
        For Each kv In dicOpz
            Dim fld As Reflection.FieldInfo = GetType(CLE__CLDP).GetField(kv.Key)
            If fld IsNot Nothing Then fld.SetValue(oPar, Convert.ChangeType(kv.Value, fld.FieldType, Globalization.CultureInfo.InvariantCulture))
        Next
        Dim strDir As String = Path.GetFullPath(If(dicOpz.ContainsKey("dir"), dicOpz("dir"), "sytavan"))
        Dim oMenu As CLE__MENU = Avvia(aArgs(1), strDir, If(dicOpz.ContainsKey("db"), dicOpz("db"), Path.Combine(strDir, "sytavan.db")))
        Application.EnableVisualStyles()
        Dim frm As Form = oMenu.RunChild("SytaVan", aArgs(0), "", aArgs(1), "", oPar.strPar1, oPar, "", False, False)
        If frm Is Nothing Then Return 1
        Application.Run(frm)
        Return 0
    End Function

    ''' <summary>The application and the menu on the company database and the working folder.</summary>
    Public Function Avvia(ByVal strDitta As String, ByVal strDir As String, ByVal strDb As String) As CLE__MENU
        Directory.CreateDirectory(strDir)
        Dim oApp As New CLE__APP With {.Ditta = strDitta, .ServerDir = strDir, .NetDir = strDir,
            .ErrorLogFile = Path.Combine(strDir, "errori.log"), .Db = New CLE__DB(strDb, strDir)}
        oApp.User.Nome = Environment.UserName
        Return New CLE__MENU(oApp)
    End Function
End Module
