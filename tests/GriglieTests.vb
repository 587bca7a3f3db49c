''' <summary>The four grids, edited with the toolbar's new, delete and restore items.</summary>
Public Class GriglieTests
    Inherits TestSulForm

    Private ReadOnly ce As SOLNONEX15ARTI

    ''' <summary>
    ''' M1 gives A1 a traditional mention that the duplicate check can hit. M2 and ALI are added to
    ''' the code tables so that the new codes in Griglie pass the existence check.
    ''' </summary>
    Public Sub New()
        Sql("INSERT INTO tabhhmetr VALUES (@p0, 'A1', 'M1')", Ditta)
        Sql("INSERT INTO tabhhmt VALUES (@p0, 'M2', 'Menzione due')", Ditta)
        Sql("INSERT INTO tabhhvr VALUES (@p0, 'ALI', 'Aglianico')", Ditta)
        ce = Apri("A1").ce15Arti
    End Sub

    ''' <summary>Each grid with its list, code column, a new valid code (and its description), a code the article has.</summary>
    Private Function Griglie() As IEnumerable(Of Tuple(Of SOLNONEXGrid, BindingSource, String, String, String, String))
        Return {Tuple.Create(ce.grPraticheEnologiche, frm.dcPraticheEnologiche, "pe_codhhpe", "p2", "Pratica due", "P1"),
                Tuple.Create(ce.grMenzioniTradizionali, frm.dcMenzioniTradizionali, "mt_codhhmt", "m2", "Menzione due", "M1"),
                Tuple.Create(ce.grVarieta, frm.dcVarieta, "vr_codhhvr", " ali", "Aglianico", "MER"),
                Tuple.Create(ce.grPaesiProvenienza, frm.dcPaesiProvenienza, "pp_codhhpp", "fr", "", "IT")}
    End Function

    ''' <summary>Types the value in the code cell of the grid's current row, then leaves the row.</summary>
    Private Sub Scrivi(ByVal gr As SOLNONEXGrid, ByVal strColonna As String, ByVal strValore As String)
        ' Writing through the DataRowView and then calling EndEdit commits the cell. The messages
        ' and derived columns asserted after each call are expected by then.
        Dim dc As BindingSource = CType(gr.DataSource, BindingSource)
        CType(dc.Current, DataRowView)(strColonna) = strValore
        dc.EndEdit()
    End Sub

    <Fact>
    Public Sub UnaNuovaRigaPrendeArticoloECodiceConLaDescrizione()
        For Each g In Griglie()
            Dim n As Integer = g.Item2.Count
            ' The toolbar's new, delete and restore items act on the active control, so each grid
            ' must be made active before the click.
            frm.ActiveControl = g.Item1
            frm.tlbRecordNuovo.PerformClick()
            Assert.Equal(n + 1, g.Item2.Count)
            Scrivi(g.Item1, g.Item3, g.Item4)
            Dim r As DataRowView = CType(g.Item2.Current, DataRowView)
            ' For example, " ali" is stored as "ALI".
            Assert.Equal(g.Item4.Trim.ToUpper, r(g.Item3))
            ' The article column shares the code column's three-character prefix: "vr_codhhvr"
            ' gives "vr_codart".
            Assert.Equal("A1", r(g.Item3.Substring(0, 3) & "codart"))
            Assert.Equal(Ditta, r("codditt"))
            ' The description column is "xx_des" followed by the code column from its seventh
            ' character on, so "pe_codhhpe" gives "xx_deshhpe".
            If g.Item5 <> "" Then Assert.Equal(g.Item5, r("xx_des" & g.Item3.Substring(6)))
            ' A new variety starts at a zero percentage.
            If g.Item1 Is ce.grVarieta Then Assert.Equal(0D, CDec(r("vr_percentuale")))
        Next
        ' Adding a variety row is enough to mark the varieties as changed.
        Assert.True(CType(frm.oCleArti, ArticleWineEditor).VarietaRecordIsChanged)
        Assert.Empty(CommonUtils.Messaggi)
    End Sub

    <Fact>
    Public Sub UnCodiceGiaPresenteOInesistenteVieneRifiutato()
        For Each g In Griglie()
            frm.ActiveControl = g.Item1
            frm.tlbRecordNuovo.PerformClick()
            ' The article's own code, lower-cased, must still match case-insensitively and be
            ' refused as a duplicate.
            Scrivi(g.Item1, g.Item3, g.Item6.ToLower)
            Assert.EndsWith(" già esistente.", CommonUtils.Messaggi.Last)
            ' A refused code is blanked in the cell rather than kept.
            Assert.Equal("", CType(g.Item2.Current, DataRowView)(g.Item3).ToString)
        Next
        ' Exactly one message per grid, in the grids' order, with the wording of each entity.
        Assert.Equal({"Pratica già esistente.", "Menzione già esistente.", "Varietà già esistente.", "Paese già esistente."}, CommonUtils.Messaggi)
        ' A code that is not a duplicate but is missing from the code table gets a different
        ' message, with no final period, and is blanked as well.
        Scrivi(ce.grPraticheEnologiche, "pe_codhhpe", "ZZ")
        Assert.Equal("Codice pratica inesistente", CommonUtils.Messaggi.Last)
        Assert.Equal("", CType(frm.dcPraticheEnologiche.Current, DataRowView)("pe_codhhpe").ToString)
    End Sub

    <Fact>
    Public Sub CancellaToglieLaRigaSoloDallaGrigliaAttiva()
        ' With an edit field active instead of a grid, Delete leaves the grids alone; both variety
        ' rows are still there.
        frm.ActiveControl = ce.edAr_hhcodcategoria
        frm.tlbRecordCancella.PerformClick()
        Assert.Equal(2, frm.dcVarieta.Count)
        For Each g In Griglie()
            Dim n As Integer = g.Item2.Count
            frm.ActiveControl = g.Item1
            frm.tlbRecordCancella.PerformClick()
            Assert.Equal(n - 1, g.Item2.Count)
        Next
        ' Deleting grid rows marks the article as changed.
        Assert.True(frm.oCleArti.bHasChanges)
    End Sub

    <Fact>
    Public Sub RipristinaRiportaLaRigaAlValoreSalvato()
        For Each g In Griglie()
            ' The first row is a saved one, so Restore has a stored value to return to.
            g.Item2.Position = 0
            Dim strSalvato As String = CType(g.Item2.Current, DataRowView)(g.Item3).ToString
            Scrivi(g.Item1, g.Item3, g.Item4)
            ' This guards against a no-op edit that would let the Restore check pass trivially.
            Assert.NotEqual(strSalvato, CType(g.Item2.Current, DataRowView)(g.Item3))
            frm.ActiveControl = g.Item1
            frm.tlbRecordRipristina.PerformClick()
            Assert.Equal(strSalvato, CType(g.Item2.Current, DataRowView)(g.Item3))
        Next
        ' After the restore the practice rows no longer count as changed.
        Assert.False(CType(frm.oCleArti, ArticleWineEditor).PraticheEnologicheRecordIsChanged)
    End Sub

End Class
