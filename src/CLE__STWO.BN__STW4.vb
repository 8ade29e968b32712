''' <summary>
''' Entity of the "print to Word" child programs, this part: the job progress documents of BNPMPROG
''' (program BN__STW4, window FRM__STW4).
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The caller's code (strPar3 of the call), registered with the protocol of the document.</summary>
    Public stredCodprog As String = ""
    ''' <summary>The caller's PM flag (bPar1 of the call): kept for the caller, this job does not change with it.</summary>
    Public bModPm As Boolean

    ''' <summary>The job states as the window names them (co_stato 0..4).</summary>
    Public Shared ReadOnly aStatoComm() As String = {"Emettere offerta", "Emessa offerta", "Respinta", "Aperta", "Chiusa"}
    ''' <summary>The estimate states as the window names them (pv_stato 0..5).</summary>
    Public Shared ReadOnly aStatoPrev() As String = {"In corso", "Emesso", "Approvato con riserva", "Approvato", "Respinto", "Annullato"}

    ''' <summary>
    ''' Writes the progress document of the jobs of the caller's query (strTipofile "U": one file,
    ''' strFileout): jobs lCommDa to lCommA, of the customer lCliente and the job type strTcomm (0: any),
    ''' in the ticked job states (bStatoc0..4), one section per estimate in the ticked estimate states
    ''' (bStatop0..5) of the estimation strTipoprev ("INTERNA", "ESTERNA", "" both). The protocol of
    ''' the document: none when year, number and series are empty; the number given, or with number 0
    ''' the next of the automatic progressive; it is registered with the date strDatprot.
    ''' False with the reason (also shown) when nothing can be written.
    ''' </summary>
    Public Function GeneraFileBnpmprog(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal bModifWordAfter As Boolean,
                                       ByVal strDtelab As String, ByVal lCommDa As Integer, ByVal lCommA As Integer, ByVal lCliente As Integer, ByVal strTcomm As String,
                                       ByVal bStatoc0 As Boolean, ByVal bStatoc1 As Boolean, ByVal bStatoc2 As Boolean, ByVal bStatoc3 As Boolean, ByVal bStatoc4 As Boolean,
                                       ByVal strTipoprev As String, ByVal bStatop0 As Boolean, ByVal bStatop1 As Boolean, ByVal bStatop2 As Boolean, ByVal bStatop3 As Boolean,
                                       ByVal bStatop4 As Boolean, ByVal bStatop5 As Boolean, ByVal nAnnoRif As Integer, ByVal lNumRif As Integer, ByVal strSerieRif As String,
                                       ByVal strDatprot As String) As Boolean
        Dim strMsg As String = ""
        Try
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim aStatoc() As Boolean = {bStatoc0, bStatoc1, bStatoc2, bStatoc3, bStatoc4}
            Dim aStatop() As Boolean = {bStatop0, bStatop1, bStatop2, bStatop3, bStatop4, bStatop5}
            Dim dtt As DataTable = RitornaDatiDaElaborare_Bnpmprog(lCommDa, lCommA, lCliente, NTSCInt(strTcomm), aStatoc, aStatop, strTipoprev)
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessuna commessa da elaborare")

            ' The protocol: none when year, number and series are empty; the number given, or with
            ' number 0 the next of the automatic progressive of the series and year.
            bProt = nAnnoRif <> 0 OrElse lNumRif <> 0 OrElse strSerieRif.Trim <> ""
            nAnno = nAnnoRif
            lNumero = lNumRif
            strProtoca = strSerieRif
            If bProt AndAlso lNumRif = 0 Then lNumero = AggNumProt(strSerieRif, nAnnoRif, GetNumProt(strSerieRif, nAnnoRif), strMsg)
            dtt.Columns.Add("dataelab", GetType(String), CStrSQL(strDtelab))
            AggiungiDatiProt(dtt)

            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & NTSCStr(dtr("co_comme")) & "/" & NTSCStr(dtr("pv_numprev")))
            Next
            ' One file, of the customer when all its jobs are of that customer.
            ScriviDocumenti(dtt.Rows.Cast(Of DataRow), "U", strModello, strFileout, bModifWordAfter, Nothing, Function(r) NTSCStr(r("co_conto")))
            Dim aCommesse() As Integer = dtt.Rows.Cast(Of DataRow).Select(Function(r) NTSCInt(r("co_comme"))).Distinct.ToArray
            RegistraProt(NTSCStr(dttPubblica.Rows(0)("file")), If(aCommesse.Length = 1, aCommesse(0), 0), NTSCDate(strDatprot), stredCodprog)
            Return ConcludiElaborazione(False, "", "", False, False, False, False, "", strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The jobs of the caller's query (narrowed by the OPZIONI filter of the calling program) in the
    ''' range, customer, type (0: any) and ticked states, one row per estimate of the ticked states and
    ''' estimation, with the fields of the customer, the job type and the company, and the state names.
    ''' </summary>
    Public Function RitornaDatiDaElaborare_Bnpmprog(ByVal lCommDa As Integer, ByVal lCommA As Integer, ByVal lCliente As Integer, ByVal nTcomm As Integer,
                                                    ByVal aStatoc() As Boolean, ByVal aStatop() As Boolean, ByVal strTipoprev As String) As DataTable
        Dim strFiltro As String = "co_comme >= " & lCommDa & " AND co_comme <= " & lCommA
        If lCliente <> 0 Then strFiltro &= " AND co_conto = " & lCliente
        If nTcomm <> 0 Then strFiltro &= " AND co_tcomm = " & nTcomm
        strFiltro &= " AND co_stato IN (-1" & String.Concat(Enumerable.Range(0, aStatoc.Length).Where(Function(i) aStatoc(i)).Select(Function(i) ", " & i)) & ")"
        Dim dtv As DataView = Leggi(strQuery).DefaultView
        dtv.RowFilter = If(strSelectEx = "", "", "(" & strSelectEx & ") AND ") & strFiltro
        dtv.Sort = "co_comme"
        Dim dttComm As DataTable = dtv.ToTable
        Dim strTipo As String = If(strTipoprev = "INTERNA", "I", If(strTipoprev = "ESTERNA", "E", ""))

        Dim dtt As DataTable = dttComm.Clone
        For Each dtrComm As DataRow In dttComm.Rows
            Dim dttPrev As DataTable = Leggi("SELECT * FROM prevcom WHERE codditt = @p0 AND pv_comme = @p1 ORDER BY pv_numprev", strDittaCorrente, dtrComm("co_comme"))
            Dim dttCliente As DataTable = Leggi("SELECT * FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, dtrComm("co_conto"))
            Dim dttTipo As DataTable = Leggi("SELECT * FROM tabtcom WHERE tb_codtcom = @p0", dtrComm("co_tcomm"))
            For Each dtrPrev As DataRow In dttPrev.Rows
                Dim nStatop As Integer = NTSCInt(dtrPrev("pv_stato"))
                If nStatop < 0 OrElse nStatop >= aStatop.Length OrElse Not aStatop(nStatop) Then Continue For
                If strTipo <> "" AndAlso NTSCStr(dtrPrev("pv_tipo")) <> strTipo Then Continue For
                Dim dtr As DataRow = dtt.Rows.Add(dtrComm.ItemArray)
                CompletaRiga(dtr, {dtrPrev}.Concat(dttCliente.Rows.Cast(Of DataRow)).Concat(dttTipo.Rows.Cast(Of DataRow)).Concat({dtrDitta}))
            Next
        Next
        If dtt.Rows.Count = 0 Then Return dtt
        dtt.Columns.Add("statocomm", GetType(String))
        dtt.Columns.Add("statoprev", GetType(String))
        dtt.Columns.Add("tipoprev", GetType(String))
        For Each dtr As DataRow In dtt.Rows
            Dim nStatoc As Integer = NTSCInt(dtr("co_stato"))
            dtr("statocomm") = If(nStatoc >= 0 AndAlso nStatoc < aStatoComm.Length, aStatoComm(nStatoc), "")
            dtr("statoprev") = aStatoPrev(NTSCInt(dtr("pv_stato")))
            dtr("tipoprev") = If(NTSCStr(dtr("pv_tipo")) = "I", "interna", "esterna")
        Next
        Return dtt
    End Function
End Class
