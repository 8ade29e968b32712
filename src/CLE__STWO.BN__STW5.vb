''' <summary>
''' Entity of the "print to Word" child programs. This part: the job documents of BNPMGCOM
''' (program BN__STW5): the tasks of a job's estimate, with a protocol number.
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The job (commessa) and its estimate: number, revision and variant.</summary>
    Public lComm As Integer
    Public lPrev As Integer
    Public nRev As Integer
    Public nVar As Integer
    ''' <summary>Instance ids of the caller's work copies of the estimate and of its tasks (the caller's own bookkeeping; the saved rows are read).</summary>
    Public lInstidTTprevent As Integer
    Public lInstidTTTasks As Integer
    ''' <summary>The caller manages the contacts table.</summary>
    Public bGestTabcont As Boolean

    ''' <summary>The task types (pt_tipotask 0 to 12), as the window's ckTipotask0..12 name them.</summary>
    Public Shared ReadOnly aTipiTask() As String = {"Approvvigionamento esterno", "Lavorazione interna", "Acquisto servizio", "Prelievo da magazzino",
        "Approvvigionamento interno", "Spedizione a cliente/cantiere", "Spedizione a terzista", "Fatturazione", "Timesheet",
        "Da contabilità generale", "Altro", "Appr. MRP prod./cant.", "Appr. MRP invio terz."}

    ''' <summary>
    ''' The tasks of the job's estimate, with the job's, the customer's and the company's fields:
    ''' of the ticked types (none ticked: all), fulfilled "EVASI"/"NON EVASI"/"ENTRAMBI", released
    ''' "RILASCIATO"/"NON RILASCIATO"/"ENTRAMBI".
    ''' </summary>
    Public Function RitornaDatiDaElaborare_Bnpmgcom(ByVal strEvasi As String, ByVal strRilasciati As String, ByVal aTipi() As Boolean) As DataTable
        Dim dtt As DataTable = Leggi("SELECT t.*, c.co_descr, c.co_conto, a.an_descr1, a.an_indir, a.an_cap, a.an_citta, a.an_prov FROM pmtask t " &
                                     "JOIN commess c ON c.codditt = t.codditt AND c.co_comme = t.pt_comme " &
                                     "LEFT JOIN anagra a ON a.codditt = c.codditt AND a.an_conto = c.co_conto " &
                                     "WHERE t.codditt = @p0 AND t.pt_comme = @p1 AND t.pt_prev = @p2 AND t.pt_rev = @p3 AND t.pt_var = @p4 ORDER BY t.pt_task",
                                     strDittaCorrente, lComm, lPrev, nRev, nVar)
        Dim bTutti As Boolean = Not aTipi.Contains(True)
        Dim dttRis As DataTable = dtt.Clone
        dttRis.Columns.Add("destipotask", GetType(String))
        For Each dtr As DataRow In dtt.Rows
            Dim nTipo As Integer = CLN__STD.NTSCInt(dtr("pt_tipotask"))
            If Not bTutti AndAlso Not (nTipo >= 0 AndAlso nTipo < aTipi.Length AndAlso aTipi(nTipo)) Then Continue For
            If strEvasi = "EVASI" AndAlso CLN__STD.NTSCStr(dtr("pt_flevas")) <> "S" Then Continue For
            If strEvasi = "NON EVASI" AndAlso CLN__STD.NTSCStr(dtr("pt_flevas")) = "S" Then Continue For
            If strRilasciati = "RILASCIATO" AndAlso CLN__STD.NTSCStr(dtr("pt_rilasciato")) <> "S" Then Continue For
            If strRilasciati = "NON RILASCIATO" AndAlso CLN__STD.NTSCStr(dtr("pt_rilasciato")) = "S" Then Continue For
            dttRis.Rows.Add(dtr.ItemArray.Concat({If(nTipo >= 0 AndAlso nTipo < aTipiTask.Length, aTipiTask(nTipo), "")}).ToArray)
        Next
        For Each dtc As DataColumn In dtrDitta.Table.Columns
            If Not dttRis.Columns.Contains(dtc.ColumnName) Then dttRis.Columns.Add(dtc.ColumnName, dtc.DataType, CLN__STD.CStrSQL(dtrDitta(dtc)))
        Next
        Return dttRis
    End Function

    ''' <summary>
    ''' Writes the job document: the selected tasks (one section each) merged into the template
    ''' with the processing date and the protocol, saved as strFileout (a bare name goes to the
    ''' documents folder); bStampa prints it on the default printer, bModifica opens it for
    ''' editing. FRM__STW5_F calls it with no task type ticked (all types), no protocol and its own
    ''' extraction options in the protocol arguments.
    ''' </summary>
    Public Function GeneraFileBnpmgcom(ByVal strEvasi As String, ByVal strRilasciati As String,
                                       ByVal bTipo0 As Boolean, ByVal bTipo1 As Boolean, ByVal bTipo2 As Boolean, ByVal bTipo3 As Boolean,
                                       ByVal bTipo4 As Boolean, ByVal bTipo5 As Boolean, ByVal bTipo6 As Boolean, ByVal bTipo7 As Boolean,
                                       ByVal bTipo8 As Boolean, ByVal bTipo9 As Boolean, ByVal bTipo10 As Boolean, ByVal bTipo11 As Boolean,
                                       ByVal bTipo12 As Boolean, ByVal strModello As String, ByVal strFileout As String, ByVal bModifica As Boolean,
                                       ByVal bStampa As Boolean, ByVal dtDataelab As Date, ByVal bProtocollo As Boolean, ByVal nAnnoProt As Integer,
                                       ByVal lNumProt As Integer, ByVal strSerie As String) As Boolean
        Dim strMsg As String = ""
        Try
            bProt = bProtocollo
            nAnno = If(bProt, nAnnoProt, 0)
            lNumero = If(bProt, lNumProt, 0)
            If bProt Then strProtoca = strSerie
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dtt As DataTable = RitornaDatiDaElaborare_Bnpmgcom(strEvasi, strRilasciati,
                {bTipo0, bTipo1, bTipo2, bTipo3, bTipo4, bTipo5, bTipo6, bTipo7, bTipo8, bTipo9, bTipo10, bTipo11, bTipo12})
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessuna attività della commessa |" & lComm & "| da elaborare")
            dtt.Columns.Add("dataelab", GetType(String), CLN__STD.CStrSQL(dtDataelab.ToShortDateString))
            AggiungiDatiProt(dtt)
            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & CLN__STD.NTSCStr(dtr("pt_task")))
            Next
            Dim strFile As String = FileDocumento(strFileout)
            CreaDocumento(dtt.Rows.Cast(Of DataRow), strModello, strFile, bModifica)
            If bStampa Then StampaDocumento(strFile)
            RegistraProt(strFile, lComm, dtDataelab)
            DocumentoCreato(strFile, CStr(lComm))
            Return ConcludiElaborazione(False, "", "", False, False, False, False, "", strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function

    ''' <summary>The output file: a bare file name goes to the documents folder of the company.</summary>
    Public Function FileDocumento(ByVal strFileout As String) As String
        Dim strFile As String = Percorso(strFileout)
        If strFile = "" Then Throw New ArgumentException(oApp.Tr(Me, 0, "Documento da creare non indicato"))
        If Path.GetDirectoryName(strFile) = "" Then strFile = strPathDocumenti & strFile
        Return strFile
    End Function

    ''' <summary>Prints a written document on the default printer, through Word.</summary>
    Public Sub StampaDocumento(ByVal strFile As String)
        Dim oWord As Object = CreateObject("Word.Application")
        Dim oDoc As Object = oWord.Documents.Open(strFile)
        oDoc.PrintOut()
        oDoc.Close()
        oWord.Quit()
    End Sub
End Class
