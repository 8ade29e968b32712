' Stand-in for the fax services (X fax service, N Microsoft Fax, Z Zetafax, H HylaFAX), devices that
' are not here: each fax is dropped in the outbox folder (setting FaxOutbox, default Fax in the
' working folder) as the document and a text file with the number.

Public Class CLE__FAX
    Public Shared Sub Invia(ByVal oApp As CLE__APP, ByVal strTipo As String, ByVal strNumero As String, ByVal strFile As String, ByVal strOggetto As String)
        Dim strDir As String = oApp.GetSettingBusDitt(oApp.Ditta, "BSXXCMAI", "OPZIONI", ".", "FaxOutbox", Path.Combine(oApp.NetDir, "Fax"))
        Directory.CreateDirectory(strDir)
        Dim strNome As String = Date.Now.ToString("yyyyMMddHHmmssfff") & "_" & Path.GetFileName(strFile)
        File.Copy(strFile, Path.Combine(strDir, strNome), True)
        File.WriteAllText(Path.Combine(strDir, strNome & ".txt"), "tipo: " & strTipo & vbLf & "numero: " & strNumero & vbLf & "oggetto: " & strOggetto & vbLf)
    End Sub
End Class
