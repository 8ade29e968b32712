''' <summary>
''' Entity of the "print to Word" child programs, this part: the article price lists of BNMGLSAR
''' and BNMGSTLI (program BN__STW1, windows FRM__STW1 and FRM__STW1_F).
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The account handed by BNMGSTLI (dPar1): the list has its prices.</summary>
    Public dSworConto As Decimal
    ''' <summary>The name of the account handed by BNMGSTLI (strPar3), for the heading.</summary>
    Public strSworDesConto As String = ""

    ''' <summary>The name of a customer/supplier of the company; False with the reason when it is not there (0 is accepted).</summary>
    Public Function edConto_Validated(ByVal lConto As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        strDescr = ""
        If lConto = 0 Then Return True
        Dim dtt As DataTable = Leggi("SELECT an_descr1 FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, lConto)
        If dtt.Rows.Count = 0 Then
            strErr = oApp.Tr(Me, 0, "Cliente/Fornitore |" & lConto & "| inesistente")
            Return False
        End If
        strDescr = NTSCStr(dtt.Rows(0)(0))
        Return True
    End Function

    ''' <summary>The article field and the caption of a grouping (1 sottogruppo, 2 fornitore, 3 marca, 4 famiglia/linea).</summary>
    Private Shared ReadOnly aRaggruppamenti()() As String = {
        Nothing,
        New String() {"ar_sotgru", "Sottogruppo"},
        New String() {"ar_forn", "Fornitore"},
        New String() {"ar_codmarc", "Marca"},
        New String() {"ar_famprod", "Famiglia/Linea"}}

    ''' <summary>The heading of a group: caption, code and description.</summary>
    Private Function TitoloGruppo(ByVal nRaggr As Integer, ByVal oCodice As Object) As String
        Dim dtt As DataTable
        Select Case nRaggr
            Case 1 : dtt = Leggi("SELECT tb_dessgme FROM tabsgme WHERE tb_codsgme = @p0", oCodice)
            Case 2 : dtt = Leggi("SELECT an_descr1 FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, oCodice)
            Case 3 : dtt = Leggi("SELECT tb_desmarc FROM tabmarc WHERE tb_codmarc = @p0", oCodice)
            Case Else : dtt = Leggi("SELECT tb_desfamp FROM tabfamp WHERE tb_codfamp = @p0", oCodice)
        End Select
        Return (aRaggruppamenti(nRaggr)(1) & " " & NTSCStr(oCodice) & " " & If(dtt.Rows.Count > 0, NTSCStr(dtt.Rows(0)(0)), "")).Trim
    End Function

    ''' <summary>The price of an article for the account: its own price, else the general one (account 0); Nothing when it has none.</summary>
    Private Function PrezzoArticolo(ByVal strCodart As String, ByVal lConto As Integer) As Object
        Dim dtt As DataTable = Leggi("SELECT lc_prezzo FROM listini WHERE codditt = @p0 AND lc_codart = @p1 AND lc_conto IN (0, @p2) ORDER BY lc_conto DESC",
                                     strDittaCorrente, strCodart, lConto)
        If dtt.Rows.Count = 0 Then Return Nothing
        Return NTSCDec(dtt.Rows(0)(0))
    End Function

    ''' <summary>A line of the list: code, description, unit and price in columns.</summary>
    Private Shared Function RigaListino(ByVal dtr As DataRow) As String
        Return NTSCStr(dtr("ar_codart")).PadRight(16) & NTSCStr(dtr("ar_descr")).PadRight(32) & NTSCStr(dtr("ar_unmis")).PadRight(6) &
               If(IsDBNull(dtr("prezzo")), "", CDec(dtr("prezzo")).ToString("#,##0.00")).PadLeft(12)
    End Function

    ''' <summary>
    ''' Writes the price list of the articles of the caller's query (narrowed by the OPZIONI filter of
    ''' the calling program) as one document, strFileout. nArtDes orders the articles: 1 by code, 2
    ''' by description, 3 (or 0) as the rows of the query. With bRaggruppa the articles are grouped
    ''' by nRaggr (1 sottogruppo, 2 fornitore, 3 marca, 4 famiglia/linea), each group under its
    ''' heading and, with bSaltopagina, on a page of its own. The prices are those of the account
    ''' lConto, or of the account handed by BNMGSTLI when none is given, or the general ones. The
    ''' sending result comes back in strMsg; False with the reason (also shown) when nothing can be
    ''' written.
    ''' </summary>
    Public Function GeneraFileBnmglsar(ByVal strModello As String, ByVal strFileout As String, ByVal bModifWordAfter As Boolean, ByVal strDtelab As String,
                                       ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String, ByVal bRicConferm As Boolean,
                                       ByVal nArtDes As Integer, ByVal bRaggruppa As Boolean, ByVal nRaggr As Integer, ByVal bSaltopagina As Boolean,
                                       ByVal lConto As Integer, ByRef strMsg As String, ByVal bConsentiMod As Boolean, ByVal bConvPdf As Boolean) As Boolean
        Try
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dtv As DataView = Leggi(strQuery).DefaultView
            dtv.RowFilter = strSelectEx
            Dim dttArt As DataTable = dtv.ToTable
            If dttArt.Rows.Count = 0 Then Return Errore(strMsg, "Nessun articolo da elaborare")

            '--- the account of the prices and of the heading
            Dim strDesConto As String = ""
            If lConto = 0 Then
                lConto = CInt(dSworConto)
                strDesConto = strSworDesConto
            ElseIf Not edConto_Validated(lConto, strDesConto, strMsg) Then
                Return Errore(strMsg, strMsg)
            End If

            NuovaElaborazione()
            dttArt.Columns.Add("prezzo", GetType(Decimal))
            For Each dtr As DataRow In dttArt.Rows
                ThrowRemoteEvent("PRINTWORD:" & NTSCStr(dtr("ar_codart")))
                dtr("prezzo") = If(PrezzoArticolo(NTSCStr(dtr("ar_codart")), lConto), DBNull.Value)
            Next

            '--- order, then groups (in the order of their codes)
            Dim aArt As IEnumerable(Of DataRow) = dttArt.Rows.Cast(Of DataRow)
            Select Case nArtDes
                Case 1 : aArt = aArt.OrderBy(Function(r) NTSCStr(r("ar_codart")), StringComparer.OrdinalIgnoreCase)
                Case 2 : aArt = aArt.OrderBy(Function(r) NTSCStr(r("ar_descr")), StringComparer.OrdinalIgnoreCase)
            End Select
            Dim aGruppi As New List(Of KeyValuePair(Of String, List(Of DataRow)))
            If bRaggruppa AndAlso nRaggr >= 1 AndAlso nRaggr <= 4 Then
                Dim strCampo As String = aRaggruppamenti(nRaggr)(0)
                Dim bNumerico As Boolean = dttArt.Columns(strCampo).DataType IsNot GetType(String)
                For Each grp In aArt.GroupBy(Function(r) r(strCampo)).OrderBy(Function(g) If(bNumerico, CObj(NTSCDec(g.Key)), NTSCStr(g.Key)))
                    aGruppi.Add(New KeyValuePair(Of String, List(Of DataRow))(TitoloGruppo(nRaggr, grp.Key), grp.ToList))
                Next
            Else
                aGruppi.Add(New KeyValuePair(Of String, List(Of DataRow))("", aArt.ToList))
            End If

            '--- the merge records: one for the whole list, or one per group (a page each) with bSaltopagina
            Dim dttDoc As New DataTable
            For Each dtc As DataColumn In dtrDitta.Table.Columns
                dttDoc.Columns.Add(dtc.ColumnName, dtc.DataType)
            Next
            For Each strCol As String In {"dataelab", "conto", "desconto", "gruppo", "articoli"}
                dttDoc.Columns.Add(strCol, GetType(String))
            Next
            ' The lines of the list are joined by Word's line break inside a paragraph (character 11).
            Dim strA_capo As String = ChrW(11)
            Dim aRighe As New List(Of String)
            For Each grp In aGruppi
                If bSaltopagina AndAlso grp.Key <> "" Then
                    AggiungiPagina(dttDoc, strDtelab, lConto, strDesConto, grp.Key, String.Join(strA_capo, grp.Value.Select(AddressOf RigaListino)))
                Else
                    If grp.Key <> "" Then
                        If aRighe.Count > 0 Then aRighe.Add("")
                        aRighe.Add(grp.Key)
                    End If
                    aRighe.AddRange(grp.Value.Select(AddressOf RigaListino))
                End If
            Next
            If dttDoc.Rows.Count = 0 Then AggiungiPagina(dttDoc, strDtelab, lConto, strDesConto, "", String.Join(strA_capo, aRighe))

            CreaDocumento(dttDoc.Rows.Cast(Of DataRow), strModello, strFileout, bModifWordAfter)
            DocumentoCreato(Percorso(strFileout), If(lConto <> 0, lConto.ToString, ""))
            Return ConcludiElaborazione(bSend, strSendTipo, strOggetto, bRicConferm, False, bConsentiMod, bConvPdf, "", strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function

    ''' <summary>A merge record of the list: the company, the date, the account, the group heading and the lines.</summary>
    Private Sub AggiungiPagina(ByVal dttDoc As DataTable, ByVal strDtelab As String, ByVal lConto As Integer, ByVal strDesConto As String,
                               ByVal strGruppo As String, ByVal strArticoli As String)
        Dim dtr As DataRow = dttDoc.NewRow
        For Each dtc As DataColumn In dtrDitta.Table.Columns
            dtr(dtc.ColumnName) = dtrDitta(dtc)
        Next
        dtr("dataelab") = strDtelab
        dtr("conto") = If(lConto <> 0, lConto.ToString, "")
        dtr("desconto") = strDesConto
        dtr("gruppo") = strGruppo
        dtr("articoli") = strArticoli
        dttDoc.Rows.Add(dtr)
    End Sub
End Class
