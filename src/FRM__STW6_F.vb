''' <summary>
''' Dialog that collects a Word template, an output document name, a processing date and two
''' options, then has an entity object generate the document. Init creates and initializes the
''' entity and subscribes to its remote events. Load checks the call parameters, copies them onto
''' the entity and fills the controls. The OK button runs the generation and writes the results back
''' into the shared parameter object, whose bPar5 tells the caller whether it succeeded. The
''' bControlBox flag blocks closing the form, except through the OK and Cancel paths.
''' </summary>
Public Class FRM__STW6_F : Inherits SytaVan.FRM__CHIL

	''' <summary>
	''' Entity created in Init; every later step reads from or writes to it.
	''' </summary>
	Public oCleStwo As CLE__STWO
	''' <summary>
	''' Call parameters from the caller: Load reads them, and cmdOk_Click writes the results back
	''' into them.
	''' </summary>
	Public oCallParams As CLE__CLDP

#Region " Codice generato da Progettazione Windows Form "

	Private Moduli_P As Integer = 1073741823
	Private ModuliExt_P As Integer = 1073741823
	Private ModuliSup_P As Integer = 0
	Private ModuliSupExt_P As Integer = 0
	Private ModuliPtn_P As Integer = 0
	Private ModuliPtnExt_P As Integer = 0
	Public bSaltaNomeFile As Boolean = False
	''' <summary>
	''' While True, FormClosing cancels every close; Load sets it and only cmdOk_Click after success
	''' or cmdAnnulla_Click clears it.
	''' </summary>
	Public bControlBox As Boolean = False

	Public ReadOnly Property Moduli As Integer
		Get
			Return Moduli_P
		End Get
	End Property

	Public ReadOnly Property ModuliExt As Integer
		Get
			Return ModuliExt_P
		End Get
	End Property

	Public ReadOnly Property ModuliSup As Integer
		Get
			Return ModuliSup_P
		End Get
	End Property

	Public ReadOnly Property ModuliSupExt As Integer
		Get
			Return ModuliSupExt_P
		End Get
	End Property

	Public ReadOnly Property ModuliPtn As Integer
		Get
			Return ModuliPtn_P
		End Get
	End Property

	Public ReadOnly Property ModuliPtnExt As Integer
		Get
			Return ModuliPtnExt_P
		End Get
	End Property

	''' <summary>
	''' Handles the entity's RemoteEvent, attached in Init; it works only when IsMyThrowRemoteEvent
	''' is set, and calls the base handler first.
	''' </summary>
	Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
	Dim Messaggio As String
	Dim I As Integer

		If IsMyThrowRemoteEvent = False Then Exit Sub
		Call MyBase.GestisciEventiEntity(sender, e)
		Try
			' Any segment beginning with "MAILLIST_:" answers "S"; shorter event strings and
			' segments are ignored.
			If e.TipoEvento.Length < 10 Then Exit Sub
			Dim vResults() As String = e.TipoEvento.Split("|")
			For I = 0 To vResults.Length - 1
				' PadRight(10) stops Substring from throwing on short segments, e.g. "MAIL"
				' becomes "MAIL" plus six spaces, which never matches.
				Messaggio = vResults(I).PadRight(10).Substring(0, 10)
				If Messaggio = "MAILLIST_:" Then e.RetValue = "S"
			Next I
		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try

	End Sub

	''' <summary>
	''' Must run before the form is shown; returns False if the entity cannot be created or its Init
	''' fails, after showing an error only in the first case.
	''' </summary>
	Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
		oMenu = Menu
		oApp = oMenu.App
		oCallParams = Param
		If Ditta <> "" Then DittaCorrente = Ditta Else DittaCorrente = oApp.Ditta
		GctlTipoDoc = ""
		' Inizializza gli elementi del form
		Call InitializeComponent()
		' Set after InitializeComponent so the minimum equals the designed size.
		Me.MinimumSize = Me.Size
		Dim strErrore As String = ""
		Dim objEntity As Object = Nothing
		If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW6", "BE__STWO", objEntity, strErrore, False, "", "") Then
			oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErrore & "|"))
			Return False
		Else
			oCleStwo = objEntity
		End If

		' Fills strRemoteServer and strRemotePort from the menu's settings for BN__STW6; these are
		' passed on to the entity's Init below.
		bRemoting = Menu.Remoting("BN__STW6", strRemoteServer, strRemotePort)

		' The handler is attached before the entity's Init runs.
		AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity

		If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then
			Return False
		Else
			' The menu's oCleComm is shared only once Init has succeeded.
			oCleStwo.oCleComm = oMenu.oCleComm
		End If

		Return True
	End Function

#End Region
	''' <summary>
	''' Labels the controls, caps both paths at 256 characters, maps the check boxes to "S"/"N",
	''' then runs the script hook, all between the begin/end init calls.
	''' </summary>
	Public Overridable Sub InitControls()
		Call InitControlsBeginEndInit(Me, False)
		Try
			Call edDataelab.NTSSetParam(oMenu, oApp.Tr(Me, 129979697295389361, "Data elaboraz./compilazione"), False)
			Call edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "Documento da creare"), 256, True)
			Call edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256, True)
			Call ckConsentiModifiche.NTSSetParam(oMenu, oApp.Tr(Me, 129979698517623793, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
			Call ckStampa.NTSSetParam(oMenu, oApp.Tr(Me, 129979698676526380, "Stampa il documento su stampante predefinita"), "S", "N")

			Call NTSScriptExec("InitControls", Me, Nothing)
		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try
		Call InitControlsBeginEndInit(Me, True)
	End Sub

	''' <summary>
	''' Each failed check shows a message and closes; bControlBox is still False here, so those
	''' closes are not cancelled.
	''' </summary>
	Public Overridable Sub FRM__STW6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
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
			End If

			' Variabile globale per la ditta
			DittaCorrente = oCallParams.Ditta

			If oCallParams.strPar1 = "" Then
				oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)."))
				Me.Close()
				Exit Sub
			Else
				oCleStwo.PrgParent = oCallParams.strPar1
				oCleStwo.strTipork = oCallParams.strPar4
			End If


			' Numeric parameters arrive as strings or doubles and are converted with NTSCInt
			' before being stored on the entity.
			oCleStwo.lInstidTTprevent = CLN__STD.NTSCInt(oCallParams.strPar2)
			oCleStwo.lInstidTTTasks = CLN__STD.NTSCInt(oCallParams.strPar3)
			oCleStwo.strMod = oCallParams.strNomProg
			oCleStwo.strDoc = oCallParams.strOpen
			oCleStwo.strProtoca = oCallParams.strPar5

			oCleStwo.lComm = CLN__STD.NTSCInt(oCallParams.dPar1)
			oCleStwo.lTask = CLN__STD.NTSCInt(oCallParams.dPar2)
			oCleStwo.lProgr = CLN__STD.NTSCInt(oCallParams.dPar3)
			oCleStwo.lInstidTTDocumtas = CLN__STD.NTSCInt(oCallParams.dPar4)
			oCleStwo.lInstidTTValtask = CLN__STD.NTSCInt(oCallParams.dPar5)
			oCleStwo.bGestTabcont = oCallParams.bPar1

			oCleStwo.lInstidTTCampispw = CLN__STD.NTSCInt(oCallParams.strParam)


			' SetStato0 reads strMod and strDoc, so it must follow the assignments above.
			Call SetStato0()
			InitControls()

			' The result stays "not done" until OK succeeds; from now on the window's close box
			' cannot close the form.
			oCallParams.bPar5 = False
			bControlBox = True

			GctlSetRoules()
			GctlApplicaDefaultValue(False)

			' In this mode both options are unchecked and hidden, so generation never allows edits
			' or printing.
			If CLN__STD.IsBis Then
				ckConsentiModifiche.Checked = False
				ckConsentiModifiche.Visible = False
				ckStampa.Checked = False
				ckStampa.Visible = False
			End If

		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try
	End Sub

	''' <summary>
	''' Cancels any close while bControlBox is True.
	''' </summary>
	Public Overridable Sub FRM__STW6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Try
			If bControlBox = True Then
				e.Cancel = True
			End If
		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try

	End Sub

	''' <summary>
	''' Copies the template and document names from the entity and defaults the date to today in
	''' short date format.
	''' </summary>
	Public Overridable Sub SetStato0()
		Try
			edModello.Text = oCleStwo.strMod
			edFileout.Text = oCleStwo.strDoc
			edDataelab.Text = Date.Now.ToShortDateString
			lbStatus.Text = ""
		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try
	End Sub

	Public Overridable Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
		Dim nModuloId As String = ""
		Dim strMsgEndProcess As String = ""
		Try
			Try
				ValidaLastControl()

				' The Word version is read only when the trimmed template does not end in ".ott"
				' in any case, e.g. "Lettera.OTT " skips it.
				If Microsoft.VisualBasic.Strings.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
					Call oCleStwo.GetWordVersion()
				End If


				lbStatus.Text = ""
				' Protocol outputs are reset, so a failed or partial run cannot return stale
				' values.
				oCleStwo.bProt = False
				oCleStwo.nAnno = 0
				oCleStwo.lNumero = 0

				Cursor = Cursors.WaitCursor
				If CLN__STD.IsBis Then ckConsentiModifiche.Checked = False
				' On failure the form stays open with bPar5 still False.
				If Not oCleStwo.GeneraFileBnpmdota(ckConsentiModifiche.Checked, ckStampa.Checked, False, CLN__STD.NTSCDate(edDataelab.Text), strMsgEndProcess) Then
					Cursor = Cursors.Default
					Exit Sub
				Else
					Cursor = Cursors.Default
					oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541914, "Elaborazione completata."))
					lbStatus.Text = ""
					' Filled by the generator; it is shown in a message box in the IsBis mode and
					' in the big box otherwise.
					If strMsgEndProcess <> "" Then
						If CLN__STD.IsBis Then
							oApp.MsgBoxInfo(oApp.Tr(Me, 130396338579718159, "Risultato invio automatico documenti") & vbCrLf & strMsgEndProcess)
						Else
							Call NTSBigBox(strMsgEndProcess, oApp.Tr(Me, 128963538867919132, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
						End If
					End If
				End If

				' Marks success and returns the date and the protocol flag, year and number to the
				' caller.
				oCallParams.bPar5 = True

				oCallParams.ctlPar1 = CLN__STD.NTSCDate(edDataelab.Text)
				oCallParams.ctlPar2 = oCleStwo.bProt
				oCallParams.ctlPar3 = oCleStwo.nAnno
				oCallParams.ctlPar4 = oCleStwo.lNumero

				' Cleared before Close, so FormClosing lets it through.
				bControlBox = False
				Me.Close()
			Catch Errore As Exception
				CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
			End Try
		Finally
			' Restores the cursor even when an exception was handled.
			Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Reports no result to the caller and clears the flag, so the close succeeds.
	''' </summary>
	Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
		Try
			oCallParams.bPar5 = False
			bControlBox = False
			Me.Close()
		Catch Errore As Exception
			CLN__STD.GestError(Errore, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
		End Try
	End Sub

End Class
