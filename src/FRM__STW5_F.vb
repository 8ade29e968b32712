' Collects a Word template, an output file, an elaboration date and an evaded/not-evaded choice,
' then asks the CLE__STWO entity to generate the document. Init must run before the form is shown:
' it creates the entity and hooks its events. Load checks the call parameters in oCallParams and
' copies them into the entity. Zoom and SetStato derive the output path from the chosen template.
' cmdOk starts the generation and reports success back to the caller through oCallParams.bPar5.
' Closing is blocked by bControlBox until OK or Annulla clears it.
Option Strict Off
Option Explicit On

Imports SytaVan.CLN__STD
Imports SytaVan.CLE__CLDP
Imports DevExpress.XtraEditors

Partial Public Class FRM__STW5_F
  Inherits FRM__CHIL

  ''' <summary>
  ''' 2 ^ 30 - 1 evaluates to 1073741823, a value with its low 30 bits all set. This and the next
  ''' mask start at that value; nothing in this class changes them, and callers can only read them
  ''' through the properties.
  ''' </summary>
  Private Moduli_P As Integer = CType(2 ^ 30 - 1, Integer)
  ReadOnly Property Moduli() As Integer
    Get
      Return Moduli_P
    End Get
  End Property
  Private ModuliExt_P As Integer = CType(2 ^ 30 - 1, Integer)
  ReadOnly Property ModuliExt() As Integer
    Get
      Return ModuliExt_P
    End Get
  End Property
  ''' <summary>
  ''' The Sup and Ptn masks start at zero. Like the two above, they are exposed only through
  ''' read-only properties.
  ''' </summary>
  Private ModuliSup_P As Integer = CType(0, Integer)
  ReadOnly Property ModuliSup() As Integer
    Get
      Return ModuliSup_P
    End Get
  End Property
  Private ModuliSupExt_P As Integer = CType(0, Integer)
  ReadOnly Property ModuliSupExt() As Integer
    Get
      Return ModuliSupExt_P
    End Get
  End Property
  Private ModuliPtn_P As Integer = CType(0, Integer)
  ReadOnly Property ModuliPtn() As Integer
    Get
      Return ModuliPtn_P
    End Get
  End Property
  Private ModuliPtnExt_P As Integer = CType(0, Integer)
  ReadOnly Property ModuliPtnExt() As Integer
    Get
      Return ModuliPtnExt_P
    End Get
  End Property

#Region "Var"
  ''' <summary>
  ''' Entity created once in Init. Every validation, path calculation and the generation itself go
  ''' through it.
  ''' </summary>
  Public oCleStwo As CLE__STWO
  Public oCallParams As CLE__CLDP
  ''' <summary>
  ''' When True, SetStato does nothing, so the entity's file name and path and the output fields
  ''' keep their current values.
  ''' </summary>
  Public bSaltaNomeFile As Boolean = False
  ''' <summary>
  ''' Once Load succeeds, FormClosing cancels any close while this is True. Only cmdOk (after
  ''' success) and cmdAnnulla reset it before closing.
  ''' </summary>
  Public bControlBox As Boolean = False
#End Region

  ''' <summary>
  ''' Returns False if the entity cannot be created or initialised. The caller should then not show
  ''' the form.
  ''' </summary>
  Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param
    ' An empty Ditta falls back to the application's company. Load later replaces it with the
    ' validated company from the call parameters.
    If Ditta <> "" Then
      DittaCorrente = Ditta
    Else
      DittaCorrente = oApp.Ditta
    End If
    GctlTipoDoc = ""

    InitializeComponent()
    ' Uses the designer size as the minimum, so the user can enlarge the form but not shrink it
    ' below its layout.
    MinimumSize = Size

    Dim wMessage As String = ""
    Dim vIstanza As Object = Nothing
    'Creo l'istanza (va creata solo una volta perchè deve rimanere memorizzata)
    If NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW5", "BE__STWO", vIstanza, wMessage) = False Then
      oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" & vbNewLine & _
                                                        "|" & wMessage & "|"))
      Return False
    End If

    oCleStwo = vIstanza
    ' Asks the menu whether this module runs remotely and fills in the server and port that are
    ' passed to the entity's Init.
    bRemoting = Menu.Remoting("BN__STW5", strRemoteServer, strRemotePort)
    ' The handler is attached before Init, so RemoteEvent notifications raised during
    ' initialisation also reach GestisciEventiEntity.
    AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
    If oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) = False Then
      Return False
    End If
    ' The shared communication object is assigned only after Init succeeds.
    oCleStwo.oCleComm = oMenu.oCleComm
    Return True

  End Function

  Public Overridable Sub InitControls()
    ' The control setup is bracketed by the begin/end calls at the start and end of this method,
    ' and the end call still runs if an exception was caught.
    InitControlsBeginEndInit(Me, False)
    Try
      Dim dttTipofile As DataTable = New DataTable
      dttTipofile.Columns.Add("cod", GetType(String))
      dttTipofile.Columns.Add("val", GetType(String))
      ' The table holds a single row, so "U" (one single document) is the only file type the combo
      ' can offer.
      dttTipofile.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
      dttTipofile.AcceptChanges()

      cbTipofile.DataSource = dttTipofile
      cbTipofile.ValueMember = "cod"
      cbTipofile.DisplayMember = "val"

      opFlevas0.NTSSetParam(oMenu, oApp.Tr(Me, 129979676178455455, "Evasi"), "S")
      opFlevas1.NTSSetParam(oMenu, oApp.Tr(Me, 129979676198173009, "Non evasi"), "S")
      opFlevas2.NTSSetParam(oMenu, oApp.Tr(Me, 129979676230605895, "Entrambi"), "S")
      edDataelab.NTSSetParam(oMenu, oApp.Tr(Me, 129979697295389361, "Data elaboraz./compilazione"), False)

      cbTipofile.NTSSetParam(oApp.Tr(Me, 128963546613702262, "Tipo di file da generare"))
      edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "File da creare"), 256, True)
      edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256, True)

      edModello.NTSForzaVisZoom = True
      edFileout.NTSForzaVisZoom = True

      ' A checked box maps to "S" and an unchecked one to "N".
      ckConsentiModifiche.NTSSetParam(oMenu, oApp.Tr(Me, 129979698517623793, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
      ckStampa.NTSSetParam(oMenu, oApp.Tr(Me, 129979698676526379, "Stampa il documento su stampante predefinita"), "S", "N")

      NTSScriptExec("InitControls", Me, Nothing)

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
    InitControlsBeginEndInit(Me, True)
  End Sub
#Region "Gestione Standard"

  Public Overridable Sub FRM__STW5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try

      ' Each failed check shows an error and closes at once. bControlBox is still False at this
      ' point, so FormClosing does not block these closes.
      If oCallParams Is Nothing Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963547249809423, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato."))
        Me.Close()
        Exit Sub
      End If
      If oCallParams.Ditta = "" Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963547346061887, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)."))
        Me.Close()
        Exit Sub
      End If
      If oCleStwo.LeggiDatiDitta(oCallParams.Ditta) = False Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963547476846485, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)."))
        Me.Close()
        Exit Sub
      Else
        DittaCorrente = oCallParams.Ditta
      End If
      If oCallParams.strPar1 = "" Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)."))
        Me.Close()
        Exit Sub
      End If

      ' Copies the caller's parameters into the entity. The string and numeric ones are converted
      ' to integers with NTSCInt.
      oCleStwo.strTipork = oCallParams.strPar4
      oCleStwo.lInstidTTprevent = NTSCInt(oCallParams.strPar2)
      oCleStwo.lInstidTTTasks = NTSCInt(oCallParams.strPar3)
      oCleStwo.lComm = NTSCInt(oCallParams.dPar1)
      oCleStwo.lPrev = NTSCInt(oCallParams.dPar2)
      oCleStwo.nRev = NTSCInt(oCallParams.dPar3)
      oCleStwo.nVar = NTSCInt(oCallParams.dPar4)
      oCleStwo.bGestTabcont = oCallParams.bPar1

      SetStato0()
      InitControls()
      ' Starts as not completed. Only a successful cmdOk sets it to True, so any other exit tells
      ' the caller nothing was generated.
      oCallParams.bPar5 = False
      bControlBox = True
      GctlSetRoules()
      GctlApplicaDefaultValue(False)

      ' In this mode the editable-document and print options are switched off and hidden. cmdOk
      ' also forces the first one off again.
      If IsBis() Then
        ckConsentiModifiche.Checked = False
        ckConsentiModifiche.Visible = False

        ckStampa.Checked = False
        ckStampa.Visible = False
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
  Public Overridable Sub FRM__STW5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Try
      ' Reacts only to plain F5, with no Ctrl, Alt or Shift held down.
      If e.KeyCode = Keys.F5 And e.Control = False And e.Alt = False And e.Shift = False Then
        Zoom()
        e.Handled = True
      End If
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
  Public Overridable Sub FRM__STW5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try
      ' Cancels any close request, including from the title bar, while a session is active.
      If bControlBox Then e.Cancel = True
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region

#Region "Gestione combo e pulsanti"
  Public Overridable Sub SetStato0()
    Try

      edModello.Text = ""
      lbDescPerc.Text = oApp.Tr(Me, 130421140399330516, "Inserire un percorso")
      edFileout.Text = ""
      edFileout.Enabled = False
      ckConsentiModifiche.Enabled = False
      ckConsentiModifiche.Checked = False

      ' The elaboration date defaults to today in short date format.
      edDataelab.Text = Now.ToShortDateString
      lbStatus.Text = ""

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
  Public Overridable Sub Zoom()
    Dim ctlCurr As Control = Nothing
    Try

      ctlCurr = NTSFindControlFocused(Me)
      If ctlCurr.Name = edModello.Name Then
        ' The dialog opens in the folder the entity derives from the current template. The chosen
        ' full path replaces the template text.
        OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
        OpenFileDialog1.FileName = edModello.Text
        OpenFileDialog1.DefaultExt = "*.dot"
        OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
        OpenFileDialog1.oMenu = oMenu
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
          edModello.Text = OpenFileDialog1.FileName
        End If
      ElseIf ctlCurr.Name = edFileout.Name Then
        FolderBrowserDialog1.ShowNewFolderButton = True
        ' The folder browser starts from the output folder the entity derives from the template,
        ' not from the current output text.
        FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
        FolderBrowserDialog1.oMenu = oMenu
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
          edFileout.Text = FolderBrowserDialog1.SelectedPath.Trim
          ' Makes sure the folder ends with a backslash so the file name can be appended. For
          ' example, a folder "D:\Out" becomes "D:\Out\" before name and extension are added.
          If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
            edFileout.Text += "\"
          End If

          If cbTipofile.SelectedValue = "U" Then
            edFileout.Text += oCleStwo.strNomeFile + oCleStwo.RitornaExt(edModello.Text)
          Else
            edFileout.Text = edFileout.Text
          End If
        End If

      Else
        ' Any other focused control gets the standard zoom.
        NTSCallStandardZoom()
      End If
      ctlCurr.Focus()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
#End Region

#Region "Gestione specifica del programma"
  Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
    Try
      ' A change of file type rebuilds the output fields from the template.
      SetStato()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
  Public Overridable Sub edModello_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.ValidatedAndChanged
    Try
      SetStato()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
  Public Overridable Sub SetStato()
    Try
      If bSaltaNomeFile = False Then
        ' The stored name is cleared first. So if the type is not "U", the method exits with the
        ' name left empty.
        oCleStwo.strNomeFile = ""
        If cbTipofile.SelectedValue <> "U" Then Exit Sub
        If edModello.Text.Trim <> "" Then
          lbDescPerc.Text = oApp.Tr(Me, 130421140528550093, "Nome del file")
          oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
          oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
          ' The output is path + name + extension, all taken from the template. For example, path
          ' "D:\Out\", name "Offerta" and extension ".docx" give "D:\Out\Offerta.docx".
          edFileout.Text = oCleStwo.strPathFile + oCleStwo.strNomeFile + oCleStwo.RitornaExt(edModello.Text)
          GctlSetVisEnab(edFileout, False)

          GctlSetVisEnab(ckConsentiModifiche, False)
          ' The box is ticked only if it is enabled after the visibility/enable rules have been
          ' applied.
          If ckConsentiModifiche.Enabled Then ckConsentiModifiche.Checked = True
        Else
          ' With no template, the output fields return to the same empty state that SetStato0
          ' sets, except for the date and status.
          edModello.Text = ""
          lbDescPerc.Text = oApp.Tr(Me, 130421140639957056, "Inserire un percorso")
          edFileout.Text = ""
          edFileout.Enabled = False
          ckConsentiModifiche.Enabled = False
          ckConsentiModifiche.Checked = False
        End If
      End If
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    Try
      ValidaLastControl()
      ' The entity is asked for the Word version unless the template ends in ".ott", the
      ' OpenOffice extension listed in the template dialog.
      If Microsoft.VisualBasic.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
        oCleStwo.GetWordVersion()
      End If

      lbStatus.Text = ""

      Dim wStato As String, wFiltro As String
      ' The third choice, "ENTRAMBI", is used whenever neither of the first two options is
      ' checked.
      If opFlevas0.Checked Then
        wStato = "EVASI"
      ElseIf opFlevas1.Checked Then
        wStato = "NON EVASI"
      Else
        wStato = "ENTRAMBI"
      End If
      ' The second filter is always sent as both. The protocol values below are passed with their
      ' initial empty or zero values.
      wFiltro = "ENTRAMBI"
      Dim bProtocollo As Boolean = False
      Dim nAnnoProt As Integer = 0
      Dim lNumProt As Integer = 0
      Dim strSerie As String = ""

      Me.Cursor = Cursors.WaitCursor

      If IsBis() Then
        ckConsentiModifiche.Checked = False
      End If

      ' The generation receives the state and filter, a run of False flags, the template, the
      ' output file, the two options and the converted date. If it returns False, the form stays
      ' open so the user can change the inputs.
      If oCleStwo.GeneraFileBnpmgcom(wStato, wFiltro, False, False, False, False, False, False, False, False, False, False, False, False, False, _
                                     edModello.Text, _
                                     edFileout.Text, _
                                     ckConsentiModifiche.Checked, _
                                     ckStampa.Checked, NTSCDate(edDataelab.Text), bProtocollo, nAnnoProt, lNumProt, strSerie) = False Then
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      Me.Cursor = Cursors.Default

      oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541914, "Elaborazione completata."))
      lbStatus.Text = ""
      ' Reports success to the caller and lifts the close block before closing.
      oCallParams.bPar5 = True
      bControlBox = False
      Me.Close()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      ' Restores the normal cursor even if the generation threw an exception.
      Me.Cursor = Cursors.Default
    End Try
  End Sub
  Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
    Try
      ' Cancel reports no generation and lifts the close block so the form can actually close.
      oCallParams.bPar5 = False
      bControlBox = False
      Me.Close()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
#End Region

End Class
