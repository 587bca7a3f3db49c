''' <summary>Job 2: opening an article shows its wine data and applies the display rules of SetStato1.</summary>
Public Class AperturaTests
    Implements IDisposable

    Private frm As FROMGARTI

    Public Sub New()
        Prepara()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
    End Sub

    ''' <summary>The form shown (not activated: the licence check is not passed) with the article open.</summary>
    Private Function Apri(ByVal strCodart As String) As SOLNONEX15ARTI
        If frm IsNot Nothing Then frm.Dispose()
        frm = NuovoForm()
        frm.Show()
        Assert.True(frm.ApriArticolo(strCodart))
        frm.tsArti.SelectedTab = frm.SolnonexTabPage15Gradi
        Return frm.ce15Arti
    End Function

    <Fact>
    Public Sub AprireUnArticoloMostraDescrizioniMessaggioUmEGriglie()
        Dim ce As SOLNONEX15ARTI = Apri("A1")
        Assert.True(frm.SolnonexTabPage15Gradi.Visible)
        Assert.Equal("01", ce.edAr_hhcodcategoria.Text)
        Assert.Equal("Vino", ce.lbXx_hhcodcategoria.Text)
        Assert.Equal("Chianti", ce.lbXx_hhcodDOPIGP.Text)
        Assert.Equal("Rosso", ce.lbXx_hhcodcolore.Text)
        Assert.Equal("La categoria scelta prevede l'unità di misura L presente sull'articolo come UM principale.", ce.lbVerificaUM.Text)
        Assert.Equal({"Sangiovese", "Merlot"}, frm.dcVarieta.List.Cast(Of DataRowView).Select(Function(r) r("xx_deshhvr").ToString))
        Assert.Equal("Pratica uno", CType(frm.dcPraticheEnologiche(0), DataRowView)("xx_deshhpe"))
        Assert.Equal("IT", CType(frm.dcPaesiProvenienza(0), DataRowView)("pp_codhhpp"))
        Assert.Equal(2, ce.grVarieta.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.False(ce.grVarieta.Columns("vr_codart").Visible)
        Assert.True(ce.grVarieta.Columns("xx_deshhvr").ReadOnly)
        Assert.True(ce.edAr_hhpercsupdoc.Visible)
        Assert.Empty(CommonUtils.Messaggi)
    End Sub

End Class
