' Stand-in for the ERP shell's application object: company, folders, user, the company database,
' translations and messages. Messages show a message box, or go to the log when the shell runs
' unattended (bAutomatico, set by the tests).

Public Class CLE__APP
    ''' <summary>Unattended: messages are written to the log instead of being shown.</summary>
    Public Shared bAutomatico As Boolean
    Public Shared ReadOnly Registro As New List(Of String)

    Public Ditta As String = ""
    Public ServerDir As String = ""
    Public NetDir As String = ""
    Public User As New CLE__USER
    Public Db As CLE__DB
    Public FormatSconti As String = "#,##0.00"
    Public InfoError As String = ""
    Public ErrorLogFile As String = ""

    ''' <summary>Writes a line to the log (and to the error output, for whoever runs the shell).</summary>
    Public Shared Sub ScriviLog(ByVal strTesto As String)
        SyncLock Registro
            Registro.Add(strTesto)
        End SyncLock
        Console.Error.WriteLine(strTesto)
    End Sub

    ''' <summary>The text as given, without the '|' markers around its variable parts.</summary>
    Public Function Tr(ByVal oForm As Object, ByVal lId As Long, ByVal strTesto As String) As String
        Return strTesto.Replace("|", "")
    End Function

    Private Function Messaggio(ByVal strMsg As String, ByVal oIcona As MessageBoxIcon, ByVal strTipo As String) As DialogResult
        If bAutomatico Then
            ScriviLog(strTipo & ": " & strMsg)
            Return DialogResult.OK
        End If
        Return MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, oIcona)
    End Function

    Public Sub MsgBoxErr(ByVal strMsg As String)
        Messaggio(strMsg, MessageBoxIcon.Error, "Errore")
    End Sub

    Public Sub MsgBoxInfo(ByVal strMsg As String)
        Messaggio(strMsg, MessageBoxIcon.Information, "Info")
    End Sub

    Public Sub MsgBoxExclamation(ByVal strMsg As String)
        Messaggio(strMsg, MessageBoxIcon.Exclamation, "Attenzione")
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Settings: one table of the company database; a company value falls back to the general one
    ' (company "").
    '-------------------------------------------------------------------------------------------
    Public Function GetSettingBusDitt(ByVal strDitta As String, ByVal strProg As String, ByVal strSez As String, ByVal strSub As String,
                                      ByVal strChiave As String, ByVal strDefault As String) As String
        Dim dtt As DataTable = Db.Leggi("SELECT valore FROM settings WHERE ditta IN (@p0, '') AND prog = @p1 AND sezione = @p2 AND sottosez = @p3 AND chiave = @p4 ORDER BY ditta DESC",
                                        strDitta, strProg, strSez, strSub, strChiave)
        If dtt.Rows.Count = 0 Then Return strDefault
        Return CLN__STD.NTSCStr(dtt.Rows(0)("valore"))
    End Function

    Public Sub SaveSettingBusDitt(ByVal strDitta As String, ByVal strProg As String, ByVal strSez As String, ByVal strSub As String,
                                  ByVal strChiave As String, ByVal strValore As String)
        Db.Leggi("DELETE FROM settings WHERE ditta = @p0 AND prog = @p1 AND sezione = @p2 AND sottosez = @p3 AND chiave = @p4", strDitta, strProg, strSez, strSub, strChiave)
        Db.Leggi("INSERT INTO settings (ditta, prog, sezione, sottosez, chiave, valore) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", strDitta, strProg, strSez, strSub, strChiave, strValore)
    End Sub
End Class

Public Class CLE__USER
    Public Nome As String = ""
    Public SocialUser As String = "S"
End Class

''' <summary>The company database (SQLite through Mono.Data.Sqlite, standing in for SQL Server).</summary>
Public Class CLE__DB
    Public Nome As String
    Public Connection As IDbConnection

    ''' <summary>Opens the database file; a missing file is created from the schema and the demo rows.</summary>
    Public Sub New(ByVal strFile As String, ByVal strNetDir As String)
        Dim bNuovo As Boolean = Not File.Exists(strFile)
        Nome = Path.GetFileNameWithoutExtension(strFile)
        Connection = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strFile)
        Connection.Open()
        If bNuovo Then
            Dim strBase As String = AppDomain.CurrentDomain.BaseDirectory
            Esegui(File.ReadAllText(Path.Combine(strBase, "schema.sql")))
            Esegui(File.ReadAllText(Path.Combine(strBase, "demo", "demo.sql")))
            Directory.CreateDirectory(Path.Combine(strNetDir, "Modelli"))
            For Each strModello As String In Directory.GetFiles(Path.Combine(strBase, "demo"), "*.dot")
                File.Copy(strModello, Path.Combine(strNetDir, "Modelli", Path.GetFileName(strModello)), True)
            Next
        End If
    End Sub

    Public Sub Esegui(ByVal strSql As String)
        Using cmd As IDbCommand = Connection.CreateCommand()
            cmd.CommandText = strSql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs a query with its values as parameters (@p0, @p1, ...).</summary>
    Public Function Leggi(ByVal strSql As String, ByVal ParamArray aValori() As Object) As DataTable
        Using cmd As IDbCommand = Connection.CreateCommand()
            cmd.CommandText = strSql
            For i As Integer = 0 To aValori.Length - 1
                Dim oPar As IDbDataParameter = cmd.CreateParameter()
                oPar.ParameterName = "@p" & i
                oPar.Value = If(aValori(i), DBNull.Value)
                cmd.Parameters.Add(oPar)
            Next
            Dim dtt As New DataTable
            Using rdr As IDataReader = cmd.ExecuteReader()
                dtt.Load(rdr)
            End Using
            Return dtt
        End Using
    End Function
End Class
