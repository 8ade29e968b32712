''' <summary>
''' Entity of the "print to Word" child programs. This part: the protocol numbers of the job
''' documents (BN__STW4, BN__STW5, BN__STW6). A protocol is series, year and number; the automatic one takes
''' the next number of a progressive kept per series and year (tabprot), and every protocolled
''' document is written to the protocol register (protdoc).
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The document gets a protocol (forced or automatic).</summary>
    Public bProt As Boolean
    ''' <summary>Year of the protocol.</summary>
    Public nAnno As Integer
    ''' <summary>Number of the protocol.</summary>
    Public lNumero As Integer
    ''' <summary>Series of the protocol (the caller's, or the one typed in the window).</summary>
    Public strProtoca As String = ""

    ''' <summary>A series as it is kept: a blank series is a single space (the windows' rule).</summary>
    Public Shared Function SerieProt(ByVal strSerie As String) As String
        If CLN__STD.NTSCStr(strSerie).Trim = "" Then Return " "
        Return CLN__STD.NTSCStr(strSerie).Trim
    End Function

    ''' <summary>The last number used in the progressive of the series and year (0 when none).</summary>
    Private Function UltimoNumProt(ByVal strSerie As String, ByVal nAnnoProt As Integer) As Integer
        Dim dtt As DataTable = Leggi("SELECT tb_numprot FROM tabprot WHERE codditt = @p0 AND tb_serprot = @p1 AND tb_annprot = @p2",
                                     strDittaCorrente, SerieProt(strSerie), nAnnoProt)
        If dtt.Rows.Count = 0 Then Return 0
        Return CLN__STD.NTSCInt(dtt.Rows(0)(0))
    End Function

    ''' <summary>The number that the automatic protocol proposes for the series and year: the next of its progressive.</summary>
    Public Function GetNumProt(ByVal strSerie As String, ByVal nAnnoProt As Integer) As Integer
        Return UltimoNumProt(strSerie, nAnnoProt) + 1
    End Function

    ''' <summary>
    ''' Takes the number for the series and year and stores it as the last one used; returns the
    ''' number taken. A number already used (another user was quicker) gives way to the next free
    ''' one, and strErr says so.
    ''' </summary>
    Public Function AggNumProt(ByVal strSerie As String, ByVal nAnnoProt As Integer, ByVal lNumProt As Integer, ByRef strErr As String) As Integer
        Dim lUltimo As Integer = UltimoNumProt(strSerie, nAnnoProt)
        If lNumProt <= lUltimo Then
            strErr = oApp.Tr(Me, 0, "Numero di protocollo |" & lNumProt & "| già utilizzato: assegnato il numero |" & (lUltimo + 1) & "|")
            lNumProt = lUltimo + 1
        End If
        Leggi("DELETE FROM tabprot WHERE codditt = @p0 AND tb_serprot = @p1 AND tb_annprot = @p2", strDittaCorrente, SerieProt(strSerie), nAnnoProt)
        Leggi("INSERT INTO tabprot (codditt, tb_serprot, tb_annprot, tb_numprot) VALUES (@p0, @p1, @p2, @p3)", strDittaCorrente, SerieProt(strSerie), nAnnoProt, lNumProt)
        Return lNumProt
    End Function

    ''' <summary>The protocol as the documents show it: "series/number/year", or "number/year" on the blank series; "" without one.</summary>
    Public Function TestoProt() As String
        If Not bProt Then Return ""
        Return If(SerieProt(strProtoca) = " ", "", SerieProt(strProtoca) & "/") & lNumero & "/" & nAnno
    End Function

    ''' <summary>Adds the protocol fields (protserie, protnumero, protanno, protocollo) to the records of a document.</summary>
    Public Sub AggiungiDatiProt(ByVal dtt As DataTable)
        dtt.Columns.Add("protserie", GetType(String), CLN__STD.CStrSQL(If(bProt, SerieProt(strProtoca).Trim, "")))
        dtt.Columns.Add("protnumero", GetType(String), CLN__STD.CStrSQL(If(bProt, CStr(lNumero), "")))
        dtt.Columns.Add("protanno", GetType(String), CLN__STD.CStrSQL(If(bProt, CStr(nAnno), "")))
        dtt.Columns.Add("protocollo", GetType(String), CLN__STD.CStrSQL(TestoProt()))
    End Sub

    ''' <summary>Writes a protocolled document to the protocol register, with the calling program and its code (nothing without a protocol).</summary>
    Public Sub RegistraProt(ByVal strFile As String, ByVal lCommessa As Integer, ByVal dtData As Date, Optional ByVal strCodprog As String = "")
        If Not bProt Then Exit Sub
        Leggi("INSERT INTO protdoc (codditt, pr_serie, pr_anno, pr_numero, pr_comme, pr_data, pr_file, pr_prog, pr_codprog) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
              strDittaCorrente, SerieProt(strProtoca), nAnno, lNumero, lCommessa, dtData.ToString("yyyy-MM-dd"), strFile, strPrgParent, strCodprog)
    End Sub
End Class
