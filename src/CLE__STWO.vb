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
        If bPerDocumento Then AggiungiDatiConto(dtt, "sc_conto")
        Return dtt
    End Function

    ''' <summary>The template preset for the template type and the reminder number (file type "P"), "" when there is none.</summary>
    Public Function ModelloPreimpostato(ByVal nTipmodel As Integer, ByVal nSolosollec As Integer) As String
        Dim dtt As DataTable = Leggi("SELECT tb_modello FROM tabtmodsol WHERE tb_codtmod = @p0 AND tb_numsoll = @p1", nTipmodel, nSolosollec)
        If dtt.Rows.Count = 0 Then Return ""
        Return Path.Combine(strPathModelli, Percorso(CLN__STD.NTSCStr(dtt.Rows(0)(0))))
    End Function

    ''' <summary>
    ''' Interest on each overdue item from its due date to dtCalc at the yearly percentage dPerc
    ''' (column interessi, 0 without bCalcInt), and the account's total of the items, with their
    ''' interest when bApplica (column totconto).
    ''' </summary>
    Public Sub CalcolaInteressi(ByVal dtt As DataTable, ByVal bCalcInt As Boolean, ByVal dtCalc As Date, ByVal dPerc As Decimal, ByVal bApplica As Boolean)
        dtt.Columns.Add("interessi", GetType(Decimal))
        dtt.Columns.Add("totconto", GetType(Decimal))
        For Each dtr As DataRow In dtt.Rows
            Dim nGiorni As Integer = (dtCalc - CLN__STD.NTSCDate(dtr("sc_datsca"))).Days
            dtr("interessi") = If(bCalcInt AndAlso nGiorni > 0, Math.Round(CLN__STD.NTSCDec(dtr("sc_importo")) * dPerc / 100 * nGiorni / 365, 2), 0D)
        Next
        For Each grp In dtt.Rows.Cast(Of DataRow).GroupBy(Function(r) CLN__STD.NTSCStr(r("sc_conto")))
            Dim dTot As Decimal = grp.Sum(Function(r) CLN__STD.NTSCDec(r("sc_importo")) + If(bApplica, CDec(r("interessi")), 0D))
            For Each dtr As DataRow In grp
                dtr("totconto") = dTot
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the payment reminders of the selected due items: "U" one document for all of them
    ''' (strFileout is the file), "M" one per account (strFileout is the folder), "P" as "M" on the
    ''' template preset for the template type and the reminder number. Each document has its
    ''' protocol (constant, or progressive from lProtProg in the series strStrProt), each item its
    ''' interest to strDataCalc. False with the reason (also shown) when nothing can be written.
    ''' </summary>
    Public Function GeneraFileBncgstsc(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal nTipmodel As Integer,
                                       ByVal bModifWordAfter As Boolean, ByVal strDtelab As String, ByVal bCalcInt As Boolean, ByVal strDataCalc As String,
                                       ByVal bSolosollecito As Boolean, ByVal nSolosollec As Integer, ByVal bIncrSollec As Boolean, ByVal bApplicaInt As Boolean,
                                       ByVal dPerc As Decimal, ByVal bProtCostante As Boolean, ByVal strProtCost As String, ByVal lProtProg As Integer,
                                       ByVal strStrProt As String, ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String,
                                       ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean, ByRef strMsg As String, ByVal bConsentiMod As Boolean,
                                       ByVal bConvPdf As Boolean, Optional ByVal strCodruolo As String = "") As Boolean
        Try
            If strTipofile = "P" Then
                strModello = ModelloPreimpostato(nTipmodel, nSolosollec)
                If strModello = "" Then Return Errore(strMsg, "Nessun modello preimpostato per il tipo modello |" & nTipmodel & "| e il sollecito n. |" & nSolosollec & "|")
            End If
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dtt As DataTable = RitornaDatiDaElaborare_Bncgstsc(True, bSolosollecito, nSolosollec)
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessuna scadenza da elaborare")
            dtt.Columns.Add("dataelab", GetType(String), CLN__STD.CStrSQL(strDtelab))
            dtt.Columns.Add("protocollo", GetType(String))
            CalcolaInteressi(dtt, bCalcInt, CLN__STD.NTSCDate(strDataCalc), dPerc, bApplicaInt)
            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & CLN__STD.NTSCStr(dtr("sc_conto")))
            Next
            ' "U": one document for all the items; "M" and "P": one per account, each with its protocol
            ' (none when the caller gives none, as FRM__STWO_F).
            Dim lProt As Integer = lProtProg
            Dim bProtocollo As Boolean = bProtCostante OrElse strProtCost <> "" OrElse lProtProg <> 0 OrElse strStrProt.Trim <> ""
            ScriviDocumenti(dtt.Rows.Cast(Of DataRow), strTipofile, strModello, strFileout, bModifWordAfter,
                            Function(r) CLN__STD.NTSCStr(r("sc_conto")), Function(r) CLN__STD.NTSCStr(r("sc_conto")),
                            Sub(aDoc)
                                If Not bProtocollo Then Exit Sub
                                For Each dtr As DataRow In aDoc
                                    dtr("protocollo") = If(bProtCostante, strProtCost, lProt & If(strStrProt.Trim = "", "", "/" & strStrProt.Trim))
                                Next
                                lProt += 1
                            End Sub)
            ' The reminder counter goes up once for each item printed.
            If bIncrSollec Then
                For Each dtr As DataRow In dtt.Rows
                    Leggi("UPDATE scaden SET sc_numsoll = sc_numsoll + 1 WHERE codditt = @p0 AND sc_id = @p1", strDittaCorrente, dtr("sc_id"))
                Next
            End If
            Return ConcludiElaborazione(bSend, strSendTipo, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, strCodruolo, strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function
End Class
