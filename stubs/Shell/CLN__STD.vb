' Stand-in for the ERP shell's standard library: conversions, error handling, creation of the
' entities, edition.

Public Class CLN__STD

    Public Shared Function NTSCStr(ByVal oVal As Object) As String
        If oVal Is Nothing OrElse IsDBNull(oVal) Then Return ""
        Return oVal.ToString
    End Function

    Public Shared Function NTSCDec(ByVal oVal As Object) As Decimal
        Dim dVal As Decimal
        If oVal Is Nothing OrElse IsDBNull(oVal) Then Return 0
        If TypeOf oVal Is Boolean Then Return If(CBool(oVal), -1, 0)
        If Decimal.TryParse(oVal.ToString, dVal) Then Return dVal
        Return 0
    End Function

    Public Shared Function NTSCInt(ByVal oVal As Object) As Integer
        Return CInt(Math.Truncate(NTSCDec(oVal)))
    End Function

    Public Shared Function NTSCDate(ByVal oVal As Object) As Date
        Dim dtVal As Date
        If oVal Is Nothing OrElse IsDBNull(oVal) Then Return Date.MinValue
        If TypeOf oVal Is Date Then Return CDate(oVal)
        If Date.TryParse(oVal.ToString, dtVal) Then Return dtVal
        Return Date.MinValue
    End Function

    ''' <summary>A date that the code writes in the fixed form dd/MM/yyyy, as this system writes dates.</summary>
    Public Shared Function IntSetDate(ByVal strData As String) As String
        Return Date.ParseExact(strData, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture).ToShortDateString
    End Function

    ''' <summary>A value as an SQL string literal.</summary>
    Public Shared Function CStrSQL(ByVal oVal As Object) As String
        Return "'" & NTSCStr(oVal).Replace("'", "''") & "'"
    End Function

    ''' <summary>The longest series (serie) of a document or protocol number.</summary>
    Public Const SerieMaxLen As Integer = 3

    ''' <summary>
    ''' A series as it is stored: upper case, cut to SerieMaxLen characters; a blank series is " " with
    ''' bSpazioSeVuota, "" otherwise.
    ''' </summary>
    Public Shared Function TestSerieMaxLen(ByVal strSerie As String, ByVal bSpazioSeVuota As Boolean) As String
        strSerie = NTSCStr(strSerie).Trim.ToUpper
        If strSerie.Length > SerieMaxLen Then strSerie = strSerie.Substring(0, SerieMaxLen)
        If strSerie = "" AndAlso bSpazioSeVuota Then Return " "
        Return strSerie
    End Function

    ''' <summary>This build is the standard edition, not the Bis one.</summary>
    Public Shared Function IsBis() As Boolean
#If Bis Then
        Return True
#Else
        Return False
#End If
    End Function

    ''' <summary>
    ''' Logs an error to the error log file and shows it (or writes it to the log when the shell runs
    ''' unattended); returns the message.
    ''' </summary>
    Public Shared Function GestError(ByVal ex As Exception, ByVal oForm As Object, ByVal strAgg As String, ByVal strInfoError As String,
                                     ByVal strErrorLogFile As String, Optional ByVal bMostra As Boolean = True) As String
        Dim strMsg As String = If(TryCast(oForm, Form)?.Name, "") & ": " & ex.Message & If(strAgg <> "", vbCrLf & strAgg, "")
        If strErrorLogFile <> "" Then File.AppendAllText(strErrorLogFile, Date.Now.ToString("s") & " " & strMsg & vbCrLf & ex.StackTrace & vbCrLf)
        If bMostra Then
            If CLE__APP.bAutomatico Then
                CLE__APP.ScriviLog("Error: " & strMsg & vbCrLf & ex.StackTrace)
            Else
                MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Return strMsg
    End Function

    ''' <summary>
    ''' Creates the entity of a child program: "BE__STWO" gives SytaVan.CLE__STWO, looked for in the
    ''' loaded assemblies. False with the reason when it is not there.
    ''' </summary>
    Public Shared Function NTSIstanziaDll(ByVal strServerDir As String, ByVal strNetDir As String, ByVal strDllChiamante As String,
                                          ByVal strEntity As String, ByRef oEntity As Object, ByRef strErr As String,
                                          Optional ByVal bRemoting As Boolean = False, Optional ByVal strServer As String = "", Optional ByVal strPort As String = "",
                                          Optional ByVal NTSSuFileEseguibile As Boolean = True) As Boolean
        Dim strTipo As String = "SytaVan.CLE" & strEntity.Substring(2)
        For Each oAss As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            Dim tEnt As Type = oAss.GetType(strTipo)
            If tEnt IsNot Nothing Then
                oEntity = Activator.CreateInstance(tEnt)
                Return True
            End If
        Next
        strErr = "Entity " & strTipo & " non trovata (" & strDllChiamante & ")"
        Return False
    End Function
End Class

''' <summary>The parameters that a calling program hands to a child program.</summary>
Public Class CLE__CLDP
    Public Ditta As String = ""
    Public strPar1 As String = ""
    Public strPar2 As String = ""
    Public strPar3 As String = ""
    Public strPar4 As String = ""
    Public strPar5 As String = ""
    Public strParam As String = ""
    Public strNomProg As String = ""
    Public strOpen As String = ""
    Public dPar1 As Decimal
    Public dPar2 As Decimal
    Public dPar3 As Decimal
    Public dPar4 As Decimal
    Public dPar5 As Decimal
    Public bPar1 As Boolean
    Public bPar2 As Boolean
    Public bPar3 As Boolean
    Public bPar4 As Boolean
    Public bPar5 As Boolean
    Public ctlPar1 As Object
    Public ctlPar2 As Object
    Public ctlPar3 As Object
    Public ctlPar4 As Object
End Class

''' <summary>The controls that the shell shares with a child program: none in this stand-in.</summary>
Public Class CLE__EVNT
End Class

''' <summary>An entity's event: "TAG_____:payload" items joined by "|"; the window's answer goes in RetValue.</summary>
Public Class NTSEventArgs
    Inherits EventArgs

    Public TipoEvento As String = ""
    Public Message As String = ""
    Public RetValue As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal strTipoEvento As String, ByVal strMessage As String)
        TipoEvento = strTipoEvento
        Message = strMessage
    End Sub
End Class

''' <summary>Basic types shared by the shell and the child programs.</summary>
Public Module CLDBASICTY
    ''' <summary>Table numbers of the zooms (NTSSetParamTabe), see CLE__MENU.Tabelle.</summary>
    Public Class enumTables
        Public Const AngrafClieFor As Integer = 3
    End Class

    Public Class NTSTableNum
        Public Const CLIENTI As Integer = 3
        Public Const COMMESSE As Integer = 290
        Public Const TIPO_COMMESSA As Integer = 291
    End Class
End Module

''' <summary>The constants shared by the shell and the child programs.</summary>
Public Module CLDCOSTANTS
    ''' <summary>Document type of the forms that print free documents (GctlTipoDoc).</summary>
    Public Const C__LIBE As String = "LIBE"

    Public Enum msgBigBoxIcon
        NTSNessuna = 0
        NTSInformazione = 1
        NTSErrore = 2
    End Enum
End Module
