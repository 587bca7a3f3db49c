''' <summary>Opening an article shows its wine data and applies the display rules of SetStato1.</summary>
Public Class AperturaTests
    Inherits TestSulForm

    ''' <summary>
    ''' Each test class instance gets a database that Prepara has emptied and refilled, so article
    ''' A1 starts with category 01, DOP/IGP Chianti, colour R, vine 5, grade 12.5 and vintage 5, and
    ''' it has two varieties, one practice and one country.
    ''' </summary>
    <Fact>
    Public Sub AprireUnArticoloMostraDescrizioniMessaggioUmEGriglie()
        ' Apri disposes the form before, builds a new one, opens A1 and selects the 15Gradi tab,
        ' so the tab's controls hold the values that SetStato1 and the bindings have just set.
        Dim ce As SOLNONEX15ARTI = Apri("A1").ce15Arti
        Assert.True(frm.SolnonexTabPage15Gradi.Visible)
        Assert.Equal("01", ce.edAr_hhcodcategoria.Text)
        ' 12.5 is formatted with the same "#,##0.00" pattern under the current culture, so the
        ' check holds with either decimal separator, e.g. "12.50" or "12,50".
        Assert.Equal(12.5D.ToString("#,##0.00"), ce.edAr_hhgradalc.Text)
        Assert.Equal("5", ce.edAr_hhannata.Text)
        Assert.Equal("Vino", ce.lbXx_hhcodcategoria.Text)
        Assert.Equal("Chianti", ce.lbXx_hhcodDOPIGP.Text)
        Assert.Equal("Rosso", ce.lbXx_hhcodcolore.Text)
        ' This value is read from the row, not from a label: it is the description of vine code 5,
        ' which Prepara loads into tabhhvi.
        Assert.Equal("Vitigno cinque", frm.oCleArti.dtrArtiRow("xx_hhcodviti"))
        ' A1 has ar_unmis L, and Prepara gives L to every category except 05, so category 01
        ' matches the main unit.
        Assert.Equal("La categoria scelta prevede l'unità di misura L presente sull'articolo come UM principale.", ce.lbVerificaUM.Text)
        ' The expected order follows the two tabhhvari rows for A1: SAN first, then MER.
        Assert.Equal({"Sangiovese", "Merlot"}, frm.dcVarieta.List.Cast(Of DataRowView).Select(Function(r) r("xx_deshhvr").ToString))
        Assert.Equal("Pratica uno", CType(frm.dcPraticheEnologiche(0), DataRowView)("xx_deshhpe"))
        Assert.Equal("IT", CType(frm.dcPaesiProvenienza(0), DataRowView)("pp_codhhpp"))
        ' The grid can show an empty row for new entries, so only the rows that are not new are
        ' counted.
        Assert.Equal(2, ce.grVarieta.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.False(ce.grVarieta.Columns("vr_codart").Visible)
        Assert.True(ce.grVarieta.Columns("xx_deshhvr").ReadOnly)
        Assert.True(ce.edAr_hhpercsupdoc.Visible)
        ' NuovoForm clears Messaggi and turns dialogs off, so an empty list means that opening the
        ' article raised no message.
        Assert.Empty(CommonUtils.Messaggi)
    End Sub

    <Fact>
    Public Sub IlMessaggioUmSegueLeUnitaDellArticolo()
        ' Four articles: CONF has LT only as its pack unit, SEC has LT only as its secondary unit,
        ' NESSUNA has neither, and SENZACAT has no category.
        Sql("INSERT INTO artico (codditt, ar_codart, ar_unmis, ar_confez2, ar_qtacon2, ar_hhcodcategoria) VALUES (@p0, 'CONF', 'PZ', 'LT', 0.75, '01')", Ditta)
        Sql("INSERT INTO artico (codditt, ar_codart, ar_unmis, ar_unmis2, ar_conver, ar_hhcodcategoria) VALUES (@p0, 'SEC', 'PZ', 'LT', 2, '01')", Ditta)
        Sql("INSERT INTO artico (codditt, ar_codart, ar_unmis, ar_hhcodcategoria) VALUES (@p0, 'NESSUNA', 'PZ', '01')", Ditta)
        Sql("INSERT INTO artico (codditt, ar_codart, ar_unmis) VALUES (@p0, 'SENZACAT', 'PZ')", Ditta)
        ' The multiplier comes from ar_qtacon2 and is formatted with "N3" under the current
        ' culture, e.g. 0.750.
        Assert.Equal("La categoria scelta prevede l'unità di misura L presente sull'articolo come UM confezione con moltiplicatore " & 0.75D.ToString("N3"), Apri("CONF").ce15Arti.lbVerificaUM.Text)
        ' Here the divisor is ar_conver 2, which shows as 2.000.
        Assert.Equal("La categoria scelta prevede l'unità di misura L presente sull'articolo come UM secondaria con divisore " & 2D.ToString("N3"), Apri("SEC").ce15Arti.lbVerificaUM.Text)
        Assert.Equal("La categoria scelta prevede l'unità di misura L: una delle UM dell'articolo (principale, secondaria o confezione) deve corrispondere.", Apri("NESSUNA").ce15Arti.lbVerificaUM.Text)
        ' With no category the label is emptied rather than left holding a message.
        Assert.Equal("", Apri("SENZACAT").ce15Arti.lbVerificaUM.Text)
    End Sub

    <Fact>
    Public Sub IDatiDiVinificazioneSoloPerLeCategorieDelVino()
        ' Category 05 is the one that Prepara gives the unit KG.
        Sql("INSERT INTO artico (codditt, ar_codart, ar_hhcodcategoria) VALUES (@p0, 'MOSTO', '05')", Ditta)
        Dim ce As SOLNONEX15ARTI = Apri("MOSTO").ce15Arti
        Assert.False(ce.edAr_hhpercsupdoc.Visible)
        Assert.False(ce.cbAr_hhgruppouva.Visible)
        Assert.False(ce.edAr_hhresa.Visible)
        ' A1, category 01, opens on a fresh form, so the fields shown again cannot be left over
        ' from MOSTO.
        ce = Apri("A1").ce15Arti
        Assert.True(ce.cbAr_hhgruppouva.Visible)
        Assert.True(ce.edAr_hhresa.Visible)
    End Sub

    <Fact>
    Public Sub UnMovimentoTelematicoBloccaICampiChiaveELeGriglie()
        ' The first value is the company: a telematic movement of a different company must leave
        ' A1's key fields and grids editable.
        Sql("INSERT INTO movmag VALUES ('ALTRA', 'A1', 'S')")
        Dim ce As SOLNONEX15ARTI = Apri("A1").ce15Arti
        Assert.True(ce.edAr_hhcodcategoria.Enabled)
        Assert.True(ce.grVarieta.Enabled)
        ' With a movement for the test's company, the key fields and both grids lock, while the
        ' grade stays editable.
        Sql("INSERT INTO movmag VALUES (@p0, 'A1', 'S')", Ditta)
        ce = Apri("A1").ce15Arti
        Assert.False(ce.edAr_hhcodcategoria.Enabled)
        Assert.False(ce.edAr_hhcodpartita.Enabled)
        Assert.False(ce.grVarieta.Enabled)
        Assert.False(ce.grPaesiProvenienza.Enabled)
        Assert.True(ce.edAr_hhgradalc.Enabled)
    End Sub

    <Fact>
    Public Sub LaGestioneLottiNascondeIlCertificatoEAbilitaLAnnataSuLotto()
        Dim ce As SOLNONEX15ARTI = Apri("A1").ce15Arti
        Assert.True(ce.fm15GCertificato.Visible)
        Assert.False(ce.ckAr_hhannatalotto.Enabled)
        ' The update has no WHERE clause, so it reaches every artico row; only A1 exists here.
        Sql("UPDATE artico SET ar_geslotti = 'S'")
        ce = Apri("A1").ce15Arti
        Assert.False(ce.fm15GCertificato.Visible)
        Assert.True(ce.ckAr_hhannatalotto.Enabled)
    End Sub

    <Fact>
    Public Sub SoloAcciseNascondeIDieciGruppi()
        Dim ce As SOLNONEX15ARTI = Apri("A1").ce15Arti
        Assert.True(ce.fm15GVarieta.Visible)
        ' This regedit row, under profile ERP and detail BSMGARTI\OPZIONI, turns the
        ' PDB_SoloAccise option on.
        Sql("INSERT INTO regedit VALUES ('ERP', '*', 'BSMGARTI\OPZIONI', 'PDB_SoloAccise', '1')")
        ce = Apri("A1").ce15Arti
        ' All ten groups are hidden, while the excise and grade groups stay visible.
        Dim gruppi = {ce.fm15GAltro, ce.fm15GCaratteristiche, ce.fm15GCertificato, ce.fm15GClassificazione, ce.fm15GIdTelematico, ce.fm15GMenzioniTradizionali, ce.fm15GPaesiProvenienza, ce.fm15GPraticheEnologiche, ce.fm15GProvenienza, ce.fm15GVarieta}
        Assert.All(gruppi, Sub(g) Assert.False(g.Visible))
        Assert.True(ce.fm15GAccisa.Visible)
        Assert.True(ce.fm15GGradi.Visible)
    End Sub

    <Fact>
    Public Sub SenzaCodiceStandardLaSchedaENascosta()
        Apri("A1")
        ' The code is cleared after the article opens, and SetStato1 is then called directly: it
        ' still returns True, but it hides the tab and removes it from the tab control.
        frm.oCleArti.strCodartStd = ""
        Assert.True(frm.SetStato1())
        Assert.False(frm.SolnonexTabPage15Gradi.Visible)
        Assert.DoesNotContain(frm.SolnonexTabPage15Gradi, frm.tsArti.TabPages.Cast(Of TabPage))
    End Sub

End Class
