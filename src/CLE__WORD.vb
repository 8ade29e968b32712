''' <summary>
''' Base entity of the "print to Word" programs: folders and file names, the company database, the
''' events to the window, and the merge of the records into a Word template.
''' </summary>
Public Class CLE__WORD
    Public Event RemoteEvent(ByVal sender As Object, ByRef e As NTSEventArgs)

    Public oApp As CLE__APP
    Public oScript As Object
    Public oCleComm As Object
    Public strDittaCorrente As String = ""
    Public strPrgParent As String = ""
    Public strTipork As String = " "
    Public strQuery As String = ""
    Public strSelectEx As String = ""
    Public strPathFile As String = ""
    Public strNomeFile As String = ""
    Public strPathModelli As String = ""
    Public strPathDocumenti As String = ""
    Public strWordVersion As String = ""
    Public strPec As String = ""
    Public bUsaPec As Boolean
    Public strTipoInviaA As String = ""
    Public strInviaA As String = ""
    Public dtrDitta As DataRow
    Public dttWmai As New DataTable
    ''' <summary>The documents go to leads (BN__STW2), not to accounts.</summary>
    Public bDestinatariLead As Boolean
    ''' <summary>Each account gets the documents by e-mail when it has an address, else by fax, not by its own channel (BN__STW6's contacts).</summary>
    Public bInvioPerRecapito As Boolean
    ''' <summary>The documents of the run, one row each (file, conto, email: the document's own address): what is sent and published.</summary>
    Public dttPubblica As New DataTable

    Public Overridable Function Init(ByRef App As CLE__APP, ByRef Script As Object, ByVal bRemoting As Boolean, ByVal strRemoteServer As String, ByVal strRemotePort As String) As Boolean
        oApp = App
        oScript = Script
        Return True
    End Function

    ''' <summary>The calling program; it decides the type of the documents (strTipork).</summary>
    Public Property PrgParent As String
        Get
            Return strPrgParent
        End Get
        Set(value As String)
            strPrgParent = value
            If value = "BNCGSTSC" Then strTipork = "S"
        End Set
    End Property

    ''' <summary>Raises the event to the window; the window's answer (RetValue, e.g. to MAILLIST_:) comes back.</summary>
    Public Function ThrowRemoteEvent(ByVal strEvento As String) As String
        Dim e As New NTSEventArgs(strEvento, "")
        RaiseEvent RemoteEvent(Me, e)
        Return e.RetValue
    End Function

    '-------------------------------------------------------------------------------------------
    ' Company database
    '-------------------------------------------------------------------------------------------
    ''' <summary>Runs a query, its values as parameters @p0, @p1, ...</summary>
    Public Function Leggi(ByVal strSql As String, ByVal ParamArray aValori() As Object) As DataTable
        Using cmd As IDbCommand = oApp.Db.Connection.CreateCommand()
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

    ''' <summary>True when the company exists; its data and its folders are kept for the documents.</summary>
    Public Function LeggiDatiDitta(ByVal strDitta As String) As Boolean
        Dim dtt As DataTable = Leggi("SELECT * FROM tabditt WHERE codditt = @p0", strDitta)
        If dtt.Rows.Count = 0 Then Return False
        strDittaCorrente = strDitta
        dtrDitta = dtt.Rows(0)
        LeggiPercorsi()
        Return True
    End Function

    ''' <summary>The description of a code in a table; False with the reason when the code is not there (an empty code is accepted).</summary>
    Public Function ValidaCodice(ByVal strSql As String, ByVal oCodice As Object, ByVal strTabella As String, ByRef strDescr As String, ByRef strErr As String) As Boolean
        strDescr = ""
        If CLN__STD.NTSCStr(oCodice).Trim = "" OrElse CLN__STD.NTSCStr(oCodice) = "0" Then Return True
        Dim dtt As DataTable = Leggi(strSql, oCodice)
        If dtt.Rows.Count = 0 Then
            strErr = oApp.Tr(Me, 0, strTabella & " |" & CLN__STD.NTSCStr(oCodice) & "| inesistente")
            Return False
        End If
        strDescr = CLN__STD.NTSCStr(dtt.Rows(0)(0))
        Return True
    End Function

    Public Function edCodruolo_Validated(ByVal strCodruolo As String, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_desruaz FROM tabruaz WHERE tb_codruaz = @p0", strCodruolo, "Ruolo aziendale", strDescr, strErr)
    End Function

    ''' <summary>The e-mail address of a user of the program.</summary>
    Public Function GetEmailOperatFromUser(ByVal strUser As String, ByRef strEmail As String) As Boolean
        Dim dtt As DataTable = Leggi("SELECT op_email FROM opnome WHERE opnome = @p0", strUser)
        If dtt.Rows.Count = 0 Then Return False
        strEmail = CLN__STD.NTSCStr(dtt.Rows(0)(0))
        Return True
    End Function

    ''' <summary>Fills the empty fields of the record (adding those it has not got) with those of the other records, in their order.</summary>
    Public Shared Sub CompletaRiga(ByVal dtr As DataRow, ByVal aFonti As IEnumerable(Of DataRow))
        For Each dtrFonte As DataRow In aFonti
            For Each dtc As DataColumn In dtrFonte.Table.Columns
                If Not dtr.Table.Columns.Contains(dtc.ColumnName) Then dtr.Table.Columns.Add(dtc.ColumnName, dtc.DataType)
                If IsDBNull(dtr(dtc.ColumnName)) Then dtr(dtc.ColumnName) = dtrFonte(dtc)
            Next
        Next
    End Sub

    ''' <summary>Adds to each record the fields of its account (an_..., the account in the column strColConto) and of the company (dt_...) that it has not got.</summary>
    Public Sub AggiungiDatiConto(ByVal dtt As DataTable, ByVal strColConto As String)
        For Each dtr As DataRow In dtt.Rows
            CompletaRiga(dtr, Leggi("SELECT * FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, dtr(strColConto)).Rows.Cast(Of DataRow).Concat({dtrDitta}))
        Next
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Folders and file names
    '-------------------------------------------------------------------------------------------
    ''' <summary>The settings' program name: the calling program's.</summary>
    Public Function LeggiNomeProgr() As String
        Return strPrgParent
    End Function

    ''' <summary>The template and output folders of the company, from the settings (default: Modelli and Documenti in the working folder).</summary>
    Public Sub LeggiPercorsi()
        strPathModelli = Cartella(oApp.GetSettingBusDitt(strDittaCorrente, "BN__STWO", "OPZIONI", ".", "PathModelli", Path.Combine(oApp.NetDir, "Modelli")))
        strPathDocumenti = Cartella(oApp.GetSettingBusDitt(strDittaCorrente, "BN__STWO", "OPZIONI", ".", "PathDocumenti", Path.Combine(oApp.NetDir, "Documenti")))
    End Sub

    ''' <summary>A path as this system writes it (the windows write "\").</summary>
    Public Shared Function Percorso(ByVal strPath As String) As String
        Return strPath.Trim.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>The folder, created when missing, with the separator at its end.</summary>
    Public Shared Function Cartella(ByVal strPath As String) As String
        strPath = Percorso(strPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strPath)
        Return strPath
    End Function

    Public Function GetPathModello(ByVal strModello As String) As String
        If strModello.Trim = "" Then Return strPathModelli
        Dim strDir As String = Path.GetDirectoryName(Percorso(strModello))
        Return If(strDir = "", strPathModelli, strDir)
    End Function

    ''' <summary>The template's file: one given without a folder is in the templates folder.</summary>
    Public Function FileModello(ByVal strModello As String) As String
        Return Path.Combine(GetPathModello(strModello), Path.GetFileName(Percorso(strModello)))
    End Function

    Public Function GetPathDaGenerare(ByVal strModello As String) As String
        Return strPathDocumenti
    End Function

    Public Function GetNomeDaFile(ByVal strFile As String) As String
        Return Path.GetFileNameWithoutExtension(Percorso(strFile))
    End Function

    ''' <summary>The extension of the documents made on the template.</summary>
    Public Function RitornaExt(ByVal strModello As String) As String
        Select Case Path.GetExtension(Percorso(strModello)).ToLower
            Case ".dotx", ".docx" : Return ".docx"
            Case ".ott", ".odt" : Return ".odt"
            Case Else : Return ".doc"
        End Select
    End Function

    Public Sub GetWordVersion()
        Dim oWord As Object = CreateObject("Word.Application")
        strWordVersion = oWord.Version
        oWord.Quit()
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Merge
    '-------------------------------------------------------------------------------------------
    ''' <summary>A value as it is written in the document.</summary>
    Public Shared Function ValoreWord(ByVal oVal As Object) As String
        If TypeOf oVal Is Date Then Return CDate(oVal).ToShortDateString
        If TypeOf oVal Is Decimal OrElse TypeOf oVal Is Double Then Return CDec(oVal).ToString("#,##0.00")
        Return CLN__STD.NTSCStr(oVal).Replace(ControlChars.Tab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    ''' <summary>
    ''' Merges the records into the template through Word, one section per record, and saves the
    ''' document as strFile; with bModifica Word stays open on it for editing.
    ''' </summary>
    Public Sub CreaDocumento(ByVal aRecord As IEnumerable(Of DataRow), ByVal strModello As String, ByVal strFile As String, ByVal bModifica As Boolean)
        Dim aRighe As List(Of DataRow) = aRecord.ToList
        Dim dtt As DataTable = aRighe(0).Table
        Dim strDati As String = Path.GetTempFileName()
        Dim sb As New Text.StringBuilder
        sb.AppendLine(String.Join(ControlChars.Tab, dtt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
        For Each dtr As DataRow In aRighe
            sb.AppendLine(String.Join(ControlChars.Tab, dtr.ItemArray.Select(Function(o) ValoreWord(o))))
        Next
        File.WriteAllText(strDati, sb.ToString)
        Dim oWord As Object = CreateObject("Word.Application")
        Dim oDoc As Object = oWord.Documents.Add(FileModello(strModello))
        oDoc.MailMerge.OpenDataSource(strDati)
        oDoc.MailMerge.Execute()
        oDoc.Close()
        Directory.CreateDirectory(Path.GetDirectoryName(Percorso(strFile)))
        oWord.ActiveDocument.SaveAs(Percorso(strFile))
        File.Delete(strDati)
        If bModifica Then
            oWord.Visible = True
        Else
            oWord.Quit()
        End If
    End Sub

    ''' <summary>
    ''' Writes the records into the template: file type "U" one document, strFileout (the template's
    ''' extension added when it has none); any other type one document per group of records (fGruppo)
    ''' in the folder strFileout, named after strNomeFile (or the template), made the group's own by
    ''' fNome from its first record, and the group. Prepara readies each group before it is written;
    ''' each document is one of the run's (DocumentoCreato), for the account that all its records have (fConto),
    ''' to the address that all its records have (fEmail) when there is one.
    ''' </summary>
    Public Sub ScriviDocumenti(ByVal aRecord As IEnumerable(Of DataRow), ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String,
                               ByVal bModifica As Boolean, ByVal fGruppo As Func(Of DataRow, String), ByVal fConto As Func(Of DataRow, String),
                               Optional ByVal Prepara As Action(Of IEnumerable(Of DataRow)) = Nothing, Optional ByVal fNome As Func(Of String, DataRow, String) = Nothing,
                               Optional ByVal fEmail As Func(Of DataRow, String) = Nothing)
        Dim strNome As String = If(strNomeFile <> "", strNomeFile, GetNomeDaFile(strModello))
        For Each grp In aRecord.GroupBy(Function(r) If(strTipofile = "U", "", fGruppo(r)))
            Dim strFile As String = Percorso(strFileout)
            If strTipofile <> "U" Then
                strFile = Cartella(strFileout) & If(fNome Is Nothing, strNome, fNome(strNome, grp.First)) & "_" & grp.Key & RitornaExt(strModello)
            ElseIf Path.GetExtension(strFile) = "" Then
                strFile &= RitornaExt(strModello)
            End If
            If Prepara IsNot Nothing Then Prepara(grp)
            CreaDocumento(grp, strModello, strFile, bModifica AndAlso strTipofile = "U")
            Dim aConti() As String = grp.Select(fConto).Distinct.ToArray
            Dim aEmail() As String = If(fEmail Is Nothing, {""}, grp.Select(fEmail).Distinct.ToArray)
            DocumentoCreato(strFile, If(aConti.Length = 1, aConti(0), ""), If(aEmail.Length = 1, aEmail(0), ""))
        Next
    End Sub

    '-------------------------------------------------------------------------------------------
    ' The run's documents: sending and posts
    '-------------------------------------------------------------------------------------------
    ''' <summary>Starts a run: no documents yet.</summary>
    Public Sub NuovaElaborazione()
        dttPubblica = New DataTable
        dttPubblica.Columns.Add("file", GetType(String))
        dttPubblica.Columns.Add("conto", GetType(String))
        dttPubblica.Columns.Add("email", GetType(String))
    End Sub

    ''' <summary>A document written by the run, for the account (or lead, or document) strConto; strEmail the address it goes to instead of the account's.</summary>
    Public Sub DocumentoCreato(ByVal strFile As String, ByVal strConto As String, Optional ByVal strEmail As String = "")
        dttPubblica.Rows.Add(strFile, strConto, strEmail)
    End Sub

    ''' <summary>
    ''' Ends a run: sends the documents when asked (the result text, one line per document, goes
    ''' back in strMsg) and hands them to the window for the posts (PUBBLICA_:).
    ''' </summary>
    Public Function ConcludiElaborazione(ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String, ByVal bRicConferm As Boolean,
                                         ByVal bAncheAgenti As Boolean, ByVal bConsentiMod As Boolean, ByVal bConvPdf As Boolean,
                                         ByVal strCodruolo As String, ByRef strMsg As String) As Boolean
        If bSend Then InviaDocumenti(strSendTipo, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, strCodruolo, strMsg)
        If dttPubblica.Rows.Count > 0 Then ThrowRemoteEvent("PUBBLICA_:")
        Return True
    End Function

    ''' <summary>
    ''' Sends each document of the run to its account by the channel strSendTipo (" " the account's
    ''' own, "S" e-mail, "X" "N" "Z" "H" fax); with bConsentiMod the e-mails are not sent but handed
    ''' to the e-mail window (dttWmai, APRIWMAI_:). The result, one line per document, in strMsg.
    ''' </summary>
    Public Sub InviaDocumenti(ByVal strSendTipo As String, ByVal strOggetto As String, ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean,
                              ByVal bConsentiMod As Boolean, ByVal bConvPdf As Boolean, ByVal strCodruolo As String, ByRef strMsg As String)
        Dim sbEsito As New Text.StringBuilder
        dttWmai = New DataTable
        For Each strCol As String In {"conto", "destinatari", "cc", "oggetto", "allegato"}
            dttWmai.Columns.Add(strCol, GetType(String))
        Next
        For Each dtrDoc As DataRow In dttPubblica.Rows
            Dim strConto As String = CLN__STD.NTSCStr(dtrDoc("conto"))
            Dim strFile As String = CLN__STD.NTSCStr(dtrDoc("file"))
            ThrowRemoteEvent("SENDDOC__:" & Path.GetFileName(strFile))
            Dim dttConto As DataTable = LeggiDestinatario(strConto)
            If dttConto.Rows.Count = 0 Then
                sbEsito.AppendLine(Path.GetFileName(strFile) & ": " & oApp.Tr(Me, 0, If(strConto = "", "documento di più conti o di nessun conto, non inviato", "conto |" & strConto & "| inesistente, documento non inviato")))
                Continue For
            End If
            Dim dtrConto As DataRow = dttConto.Rows(0)
            If CLN__STD.NTSCStr(dtrDoc("email")) <> "" Then dtrConto("an_email") = dtrDoc("email")
            Dim strTipo As String = If(strSendTipo = " ", CLN__STD.NTSCStr(dtrConto("an_tipinvio")), strSendTipo)
            Dim strEsito As String
            If strTipo = "S" Then
                strEsito = InviaEmail(dtrConto, strFile, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, strCodruolo)
            ElseIf strTipo.Trim = "" Then
                strEsito = oApp.Tr(Me, 0, "nessun tipo di invio indicato in anagrafica, documento non inviato")
            ElseIf CLN__STD.NTSCStr(dtrConto("an_faxtlx")).Trim = "" Then
                strEsito = oApp.Tr(Me, 0, "nessun numero di fax, documento non inviato")
            Else
                CLE__FAX.Invia(oApp, strTipo, CLN__STD.NTSCStr(dtrConto("an_faxtlx")), strFile, strOggetto)
                strEsito = oApp.Tr(Me, 0, "inviato via fax al |" & CLN__STD.NTSCStr(dtrConto("an_faxtlx")) & "|")
            End If
            sbEsito.AppendLine(oApp.Tr(Me, 0, "Conto |" & strConto & "| (" & Path.GetFileName(strFile) & "): ") & strEsito)
        Next
        If dttWmai.Rows.Count > 0 Then ThrowRemoteEvent("APRIWMAI_:")
        strMsg = sbEsito.ToString
    End Sub

    ''' <summary>
    ''' The record of a document's recipient, with the account's fields (an_conto, an_email, an_faxtlx,
    ''' an_tipinvio, an_agente): the account, or with bDestinatariLead the lead; the channel of a lead,
    ''' and with bInvioPerRecapito of an account, is e-mail when it has an address, else fax.
    ''' </summary>
    Public Function LeggiDestinatario(ByVal strCodice As String) As DataTable
        Dim strCanale As String = "CASE WHEN {0}_email <> '' THEN 'S' WHEN {0}_faxtlx <> '' THEN 'X' ELSE '' END AS an_tipinvio"
        If Not bDestinatariLead Then Return Leggi("SELECT an_conto, an_email, an_faxtlx, an_agente, " & If(bInvioPerRecapito, String.Format(strCanale, "an"), "an_tipinvio") &
                                                  " FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, strCodice)
        Return Leggi("SELECT le_codlead AS an_conto, le_email AS an_email, le_faxtlx AS an_faxtlx, 0 AS an_agente, " & String.Format(strCanale, "le") &
                     " FROM leads WHERE codditt = @p0 AND le_codlead = @p1", strDittaCorrente, strCodice)
    End Function

    ''' <summary>The e-mail of a document: to the account (or its contacts with the role strCodruolo), as the window's "Invia A" says; the outcome.</summary>
    Public Function InviaEmail(ByVal dtrConto As DataRow, ByVal strFile As String, ByVal strOggetto As String, ByVal bRicConferm As Boolean,
                               ByVal bAncheAgenti As Boolean, ByVal bConsentiMod As Boolean, ByVal bConvPdf As Boolean, ByVal strCodruolo As String) As String
        Dim aDestinatari As New List(Of String)
        Dim aCc As New List(Of String)
        If strCodruolo.Trim <> "" Then
            aDestinatari.AddRange(Leggi(If(bDestinatariLead, "SELECT lc_email FROM leadcont WHERE codditt = @p0 AND lc_codlead = @p1 AND lc_codruaz = @p2",
                                 "SELECT cc_email FROM contatti WHERE codditt = @p0 AND cc_conto = @p1 AND cc_ruolo = @p2"), strDittaCorrente, dtrConto("an_conto"), strCodruolo).
                        Rows.Cast(Of DataRow).Select(Function(r) CLN__STD.NTSCStr(r(0))))
        End If
        If aDestinatari.Count = 0 Then aDestinatari.Add(CLN__STD.NTSCStr(dtrConto("an_email")))
        If strInviaA.Trim <> "" Then
            If strTipoInviaA = "O" Then aDestinatari.Clear()
            aDestinatari.Add(strInviaA.Trim)
        End If
        aDestinatari.RemoveAll(Function(s) s.Trim = "")
        If aDestinatari.Count = 0 Then Return oApp.Tr(Me, 0, "nessun indirizzo e-mail, documento non inviato")
        If bAncheAgenti Then
            aCc.AddRange(Leggi("SELECT ag_email FROM agenti WHERE codditt = @p0 AND ag_codage = @p1", strDittaCorrente, dtrConto("an_agente")).
                         Rows.Cast(Of DataRow).Select(Function(r) CLN__STD.NTSCStr(r(0))).Where(Function(s) s.Trim <> ""))
        End If
        If bConvPdf AndAlso {".doc", ".docx", ".odt"}.Contains(Path.GetExtension(strFile).ToLower) Then strFile = ConvertiInPdf(strFile)
        If bConsentiMod Then
            dttWmai.Rows.Add(dtrConto("an_conto"), String.Join(";", aDestinatari), String.Join(";", aCc), strOggetto, strFile)
            Return oApp.Tr(Me, 0, "e-mail a |" & String.Join(";", aDestinatari) & "| passata alla finestra di invio")
        End If
        Dim strMittente As String = ""
        If Not (bUsaPec AndAlso GetEmailOperatFromUser(strPec, strMittente)) Then GetEmailOperatFromUser(oApp.User.Nome, strMittente)
        If strMittente = "" Then strMittente = oApp.GetSettingBusDitt(strDittaCorrente, "BSXXCMAI", "OPZIONI", ".", "Mittente", "sytavan@localhost")
        ' The attachment is disposed by itself: Mono's MailMessage leaves its file open.
        Using oMsg As New Net.Mail.MailMessage(), oAllegato As New Net.Mail.Attachment(strFile)
            oMsg.From = New Net.Mail.MailAddress(strMittente)
            aDestinatari.ForEach(Sub(s) oMsg.To.Add(s))
            aCc.ForEach(Sub(s) oMsg.CC.Add(s))
            oMsg.Subject = strOggetto
            oMsg.Body = strOggetto
            oMsg.Attachments.Add(oAllegato)
            If bRicConferm Then
                oMsg.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnSuccess Or Net.Mail.DeliveryNotificationOptions.OnFailure
                oMsg.Headers.Add("Disposition-Notification-To", strMittente)
            End If
            Using oSmtp As Net.Mail.SmtpClient = ClientPosta()
                oSmtp.Send(oMsg)
            End Using
        End Using
        Return oApp.Tr(Me, 0, "inviato per e-mail a |" & String.Join(";", aDestinatari.Concat(aCc)) & "|")
    End Function

    ''' <summary>The mail server of the settings (SmtpServer), or else the pickup folder (PickupFolder, default Posta in the working folder).</summary>
    Public Function ClientPosta() As Net.Mail.SmtpClient
        Dim strServer As String = oApp.GetSettingBusDitt(strDittaCorrente, "BSXXCMAI", "OPZIONI", ".", "SmtpServer", "")
        If strServer <> "" Then Return New Net.Mail.SmtpClient(strServer)
        Return New Net.Mail.SmtpClient With {.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory,
            .PickupDirectoryLocation = Cartella(oApp.GetSettingBusDitt(strDittaCorrente, "BSXXCMAI", "OPZIONI", ".", "PickupFolder", Path.Combine(oApp.NetDir, "Posta")))}
    End Function

    ''' <summary>The document converted to PDF by Word, beside it.</summary>
    Public Function ConvertiInPdf(ByVal strFile As String) As String
        Dim strPdf As String = Path.ChangeExtension(strFile, ".pdf")
        Dim oWord As Object = CreateObject("Word.Application")
        oWord.Documents.Open(strFile).SaveAs(strPdf, 17)
        oWord.Quit()
        Return strPdf
    End Function

    ''' <summary>Shows the reason of a failed run, gives it back in strMsg, and returns False.</summary>
    Public Function Errore(ByRef strMsg As String, ByVal strErr As String) As Boolean
        strMsg = oApp.Tr(Me, 0, strErr)
        oApp.MsgBoxErr(strMsg)
        Return False
    End Function
End Class
