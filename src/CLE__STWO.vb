''' <summary>
''' Entity of the "print to Word" child programs (BN__STWx): one GeneraFile... method per calling
''' program. This part: the payment reminders of BNCGSTSC (program BN__STWO).
''' </summary>
Partial Public Class CLE__STWO
    Inherits CLE__WORD

    Public Function edTipmodel_Validated(ByVal nTipmodel As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_destmod FROM tabtmod WHERE tb_codtmod = @p0", nTipmodel, "Tipo modello", strDescr, strErr)
    End Function

    ''' <summary>
    ''' The due items of the caller's query (narrowed by the OPZIONI filter of the calling program
    ''' and, with bSolosollecito, by the reminder number), by account. bPerDocumento adds the fields
    ''' of the account and of the company that the documents show.
    ''' </summary>
    Public Function RitornaDatiDaElaborare_Bncgstsc(ByVal bPerDocumento As Boolean, ByVal bSolosollecito As Boolean, ByVal nSolosollec As Integer) As DataTable
        Dim dtv As DataView = Leggi(strQuery).DefaultView
        dtv.RowFilter = strSelectEx
        If bSolosollecito Then dtv.RowFilter = If(strSelectEx = "", "", "(" & strSelectEx & ") AND ") & "sc_numsoll = " & nSolosollec
        dtv.Sort = "sc_conto"
        Dim dtt As DataTable = dtv.ToTable
        If bPerDocumento Then AggiungiDatiConto(dtt)
        Return dtt
    End Function

    ''' <summary>Adds to each record the fields of its account (an_...) and of the company (dt_...) that the query has not got.</summary>
    Public Sub AggiungiDatiConto(ByVal dtt As DataTable)
        For Each dtr As DataRow In dtt.Rows
            Dim dttConto As DataTable = Leggi("SELECT * FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, dtr("sc_conto"))
            For Each dtrFonte As DataRow In dttConto.Rows.Cast(Of DataRow).Concat({dtrDitta})
                For Each dtc As DataColumn In dtrFonte.Table.Columns
                    If Not dtt.Columns.Contains(dtc.ColumnName) Then dtt.Columns.Add(dtc.ColumnName, dtc.DataType)
                    If IsDBNull(dtr(dtc.ColumnName)) Then dtr(dtc.ColumnName) = dtrFonte(dtc)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the payment reminders of the selected due items: "U" one document for all of them
    ''' (strFileout is the file), "M" one per account (strFileout is the folder). False with the
    ''' reason (also shown) when nothing can be written.
    ''' </summary>
    Public Function GeneraFileBncgstsc(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal nTipmodel As Integer,
                                       ByVal bModifWordAfter As Boolean, ByVal strDtelab As String, ByVal bCalcInt As Boolean, ByVal strDataCalc As String,
                                       ByVal bSolosollecito As Boolean, ByVal nSolosollec As Integer, ByVal bIncrSollec As Boolean, ByVal bApplicaInt As Boolean,
                                       ByVal dPerc As Decimal, ByVal bProtCostante As Boolean, ByVal strProtCost As String, ByVal lProtProg As Integer,
                                       ByVal strStrProt As String, ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String,
                                       ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean, ByRef strMsg As String, ByVal bConsentiMod As Boolean,
                                       ByVal bConvPdf As Boolean, Optional ByVal strCodruolo As String = "") As Boolean
        Try
            If Not File.Exists(Percorso(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dtt As DataTable = RitornaDatiDaElaborare_Bncgstsc(True, bSolosollecito, nSolosollec)
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessuna scadenza da elaborare")
            dtt.Columns.Add("dataelab", GetType(String), CLN__STD.CStrSQL(strDtelab))
            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & CLN__STD.NTSCStr(dtr("sc_conto")))
            Next
            If strTipofile = "U" Then
                CreaDocumento(dtt.Rows.Cast(Of DataRow), strModello, strFileout, bModifWordAfter)
                DocumentoCreato(Percorso(strFileout), "")
            Else
                Dim strNome As String = If(strNomeFile <> "", strNomeFile, GetNomeDaFile(strModello))
                For Each grp In dtt.Rows.Cast(Of DataRow).GroupBy(Function(r) CLN__STD.NTSCStr(r("sc_conto")))
                    Dim strFile As String = Cartella(strFileout) & strNome & "_" & grp.Key & RitornaExt(strModello)
                    CreaDocumento(grp, strModello, strFile, False)
                    DocumentoCreato(strFile, grp.Key)
                Next
            End If
            Return ConcludiElaborazione(bSend, strSendTipo, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, strCodruolo, strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function
End Class
