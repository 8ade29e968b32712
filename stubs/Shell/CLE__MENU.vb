' Stand-in for the ERP shell's menu: runs the child programs, keeps the settings in the company
' database, answers the licence questions (no licensed module: every mask is 0) and looks codes up.

Public Class CLE__MENU
    Public App As CLE__APP
    Public oSocialColorBack As Color = Color.White
    Public oSocialColorText As Color = Color.Black
    ''' <summary>The shell's communication component: none in this stand-in, the entity sends by itself.</summary>
    Public oCleComm As Object

    ''' <summary>
    ''' The tables behind the table numbers of NTSSetParamTabe: table, code column, description column
    ''' and, for the tables kept per company, the company column.
    ''' </summary>
    Public Shared ReadOnly Tabelle As New Dictionary(Of Integer, String()) From {
        {1, {"artico", "ar_codart", "ar_descr", "codditt"}},
        {3, {"anagra", "an_conto", "an_descr1", "codditt"}},
        {74, {"tabcamp", "tb_codcamp", "tb_descamp"}},
        {223, {"tabperv", "tb_codperv", "tb_desperv"}},
        {249, {"tabruaz", "tb_codruaz", "tb_desruaz"}},
        {268, {"tabtaco", "tb_codtaco", "tb_destaco"}},
        {280, {"tabtopp", "tb_codtopp", "tb_destopp"}},
        {287, {"tabtmod", "tb_codtmod", "tb_destmod"}},
        {290, {"commess", "co_comme", "co_descr", "codditt"}},
        {291, {"tabtcom", "tb_codtcom", "tb_destcom"}}}

    ''' <summary>The table numbers of the tables that ValCodiceDb names.</summary>
    Public Shared ReadOnly TabelleNome As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"TABRUAZ", 249}, {"TABTMOD", 287}, {"ANAGRA", 3}, {"COMMESS", 290}, {"TABTCOM", 291}}

    Public Sub New(ByVal oApp As CLE__APP)
        App = oApp
        NTSZOOM.oMenu = Me
    End Sub

    ''' <summary>
    ''' Opens a child program's window: the form is created by name from the named assembly, its own
    ''' Init is called (late bound: the windows declare it with Shadows or Overloads) and it is shown.
    ''' The windows of other programs that are not in this project get a plain stand-in.
    ''' </summary>
    Public Function RunChild(ByVal strAssembly As String, ByVal strForm As String, ByVal strTitolo As String, ByVal strDitta As String,
                             ByVal strUnused As String, ByVal strProg As String, ByVal oPar As CLE__CLDP, ByVal strUnused2 As String,
                             ByVal bModale As Boolean, ByVal bAttendi As Boolean) As Form
        Dim tForm As Type = Reflection.Assembly.Load(strAssembly).GetType("SytaVan." & strForm)
        If tForm Is Nothing Then
            ProgrammaEsterno(strForm, strProg, oPar)
            Return Nothing
        End If
        Dim frm As Form = CType(Activator.CreateInstance(tForm), Form)
        If Not CallByName(frm, "Init", CallType.Method, Me, oPar, strDitta) Then
            frm.Dispose()
            Return Nothing
        End If
        If strTitolo <> "" Then frm.Text = strTitolo
        If bModale AndAlso Not CLE__APP.bAutomatico Then
            frm.ShowDialog()
        Else
            frm.Show()
        End If
        Return frm
    End Function

    ''' <summary>Stand-in of the e-mail window (FRMEMWMAI) and of the new-post window (FRMXXNEWP): lists what they were handed.</summary>
    Private Sub ProgrammaEsterno(ByVal strForm As String, ByVal strProg As String, ByVal oPar As CLE__CLDP)
        Dim strMsg As String = strProg & " (" & strForm & ")" & vbCrLf
        Select Case strForm
            Case "FRMEMWMAI"
                For Each dtr As DataRow In CType(oPar.ctlPar1, DataTable).Rows
                    strMsg &= String.Join(" | ", dtr.ItemArray.Select(Function(o) CLN__STD.NTSCStr(o))) & vbCrLf
                Next
            Case "FRMXXNEWP"
                strMsg &= "file: " & oPar.strPar1 & vbCrLf & "testo: " & oPar.strPar3 & vbCrLf & "ruolo: " & oPar.strPar4 & vbCrLf & "modifica: " & (Not oPar.bPar1) &
                          vbCrLf & "se manca il ruolo invia a tutti: " & oPar.bPar2
            Case Else
                strMsg &= "programma non disponibile"
        End Select
        App.MsgBoxInfo(strMsg)
    End Sub

    Public Function Remoting(ByVal strProg As String, ByRef strServer As String, ByRef strPort As String) As Boolean
        Return False
    End Function

    ' Licensed-module masks: the licence stand-in always refuses, so no module is licensed.
    Public Function ModuliDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    Public Function ModuliExtDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    Public Function ModuliSupDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Looks a code up in the named table of the company database (strTipo "N": a numeric code): True
    ''' with its description (and its row in dttRow) when it is there; the end of a numeric range
    ''' (999999999) is accepted without description. The last three options of the
    ''' real shell are not used by this stand-in.
    ''' </summary>
    Public Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String,
                                ByRef strDescr As String, ByRef dttRow As DataTable, ByVal strOpz1 As String, ByVal strOpz2 As String, ByVal strOpz3 As String) As Boolean
        Dim aTab() As String = Tabelle(TabelleNome(strTabella))
        strDescr = ""
        'the end of a range of numeric codes ("up to the last one", nine nines) stands for no code
        If strTipo = "N" AndAlso strCodice.Trim = "999999999" Then Return True
        Dim oCodice As Object = If(strTipo = "N", CObj(CLN__STD.NTSCInt(strCodice)), strCodice)
        Dim strSql As String = "SELECT * FROM " & aTab(0) & " WHERE " & aTab(1) & " = @p0"
        Dim dtt As DataTable
        If aTab.Length > 3 Then
            dtt = App.Db.Leggi(strSql & " AND " & aTab(3) & " = @p1", oCodice, strDitta)
        Else
            dtt = App.Db.Leggi(strSql, oCodice)
        End If
        dttRow = dtt
        If dtt.Rows.Count = 0 Then Return False
        strDescr = CLN__STD.NTSCStr(dtt.Rows(0)(aTab(2)))
        Return True
    End Function

    ''' <summary>
    ''' An operator to put in charge (users of the program, table opnome; the current user strUser,
    ''' who is logged in, is one): an unknown one is refused with the reason, and the current user is
    ''' proposed in its place.
    ''' </summary>
    Public Function ValidaOpnomeInc(ByVal strDitta As String, ByVal strUser As String, ByRef strOpnome As String, ByVal nTipo As Integer) As Boolean
        If strOpnome.Trim = strUser Then Return True
        If App.Db.Leggi("SELECT opnome FROM opnome WHERE opnome = @p0", strOpnome.Trim).Rows.Count > 0 Then Return True
        App.MsgBoxErr(App.Tr(Me, 0, "Operatore |" & strOpnome.Trim & "| inesistente"))
        strOpnome = strUser
        Return False
    End Function

    ' Settings: kept by the application object, see CLE__APP.
    Public Function GetSettingBusDitt(ByVal strDitta As String, ByVal strProg As String, ByVal strSez As String, ByVal strSub As String,
                                      ByVal strChiave As String, ByVal strDefault As String, ByVal strTipo As String, ByVal strDefault2 As String) As String
        Return App.GetSettingBusDitt(strDitta, strProg, strSez, strSub, strChiave, strDefault)
    End Function

    Public Function GetSettingBus(ByVal strProg As String, ByVal strSez As String, ByVal strSub As String, ByVal strChiave As String,
                                  ByVal strDefault As String, ByVal strTipo As String, ByVal strDefault2 As String) As String
        Return App.GetSettingBusDitt("", strProg, strSez, strSub, strChiave, strDefault)
    End Function

    Public Sub SaveSettingBusDitt(ByVal strDitta As String, ByVal strProg As String, ByVal strSez As String, ByVal strSub As String,
                                  ByVal strChiave As String, ByVal strValore As String, ByVal strTipo As String, ByVal strA As String, ByVal strB As String, ByVal strC As String)
        App.SaveSettingBusDitt(strDitta, strProg, strSez, strSub, strChiave, strValore)
    End Sub

    Public Sub SaveSettingBus(ByVal strProg As String, ByVal strSez As String, ByVal strSub As String, ByVal strChiave As String,
                              ByVal strValore As String, ByVal strTipo As String, ByVal strA As String, ByVal strB As String, ByVal strC As String)
        App.SaveSettingBusDitt("", strProg, strSez, strSub, strChiave, strValore)
    End Sub
End Class
