''' <summary>
''' A shell as the start command builds it, on a new company database and working folder of its own,
''' unattended (messages go to the log).
''' </summary>
Public Class Ambiente
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "sytavan-test-" & Guid.NewGuid.ToString("N"))
    Public ReadOnly Menu As SytaVan.CLE__MENU

    Public Sub New()
        SytaVan.CLE__APP.bAutomatico = True
        SytaVan.CLE__APP.Registro.Clear()
        Menu = SytaVan.CLN__MAIN.Avvia("PROVA", Dir, Path.Combine(Dir, "sytavan.db"))
        Menu.App.User.Nome = "admin"
    End Sub

    Public ReadOnly Property Modelli As String
        Get
            Return Path.Combine(Dir, "Modelli")
        End Get
    End Property

    ''' <summary>The window opened by the shell, as the start command opens it.</summary>
    Public Function Apri(ByVal strForm As String, ByVal oPar As SytaVan.CLE__CLDP) As Object
        Return Menu.RunChild("SytaVan", strForm, "", "PROVA", "", oPar?.strPar1, oPar, "", False, False)
    End Function

    ''' <summary>FRM__STW5, FRM__STW6: the automatic protocol with a number typed after going through year and series, then Ok.</summary>
    Public Shared Sub ProtocolloAutomatico(ByVal frm As Object, ByVal strNumero As String)
        frm.opProt2.Checked = True
        frm.edAnno1.Focus()
        frm.edSerie1.Focus()
        frm.edNumero1.Focus()
        frm.edNumero1.Text = strNumero
        frm.cmdOk.PerformClick()
    End Sub

    Public Shared Function Par(ByVal strDitta As String, ByVal strProg As String, ByVal strQuery As String) As SytaVan.CLE__CLDP
        Return New SytaVan.CLE__CLDP With {.Ditta = strDitta, .strPar1 = strProg, .strPar2 = strQuery}
    End Function

    Public ReadOnly Property Log As String
        Get
            Return String.Join(vbLf, SytaVan.CLE__APP.Registro)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
            frm.Dispose()
        Next
        Menu.App.Db.Connection.Close()
        Directory.Delete(Dir, True)
    End Sub
End Class
