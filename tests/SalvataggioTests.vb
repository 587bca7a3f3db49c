''' <summary>Saving and deleting an article: the child tables replaced, the telematic checks, the validation.</summary>
Public Class SalvataggioTests
    Inherits TestSulForm

    ''' <summary>The host's save: TestPreSalva, then Salva(False).</summary>
    Private Function Salva(ByVal oCle As ArticleWineEditor) As Boolean
        ' AndAlso stops the save when the pre-save check fails, so Salva(False) runs only on a
        ' validated article.
        Return oCle.TestPreSalva() AndAlso oCle.Salva(False)
    End Function

    Private Function Salvati(ByVal strTabella As String, ByVal strCampo As String) As String
        ' Joins the saved codes of A1 for this company, sorted and comma-separated. The article
        ' column takes the field's three-character prefix, so "pe_codhhpe" reads "pe_codart".
        Return NTSCStr(Valore("SELECT string_agg(" & strCampo & ", ',' ORDER BY " & strCampo & ") FROM " & strTabella & " WHERE codditt = @p0 AND " & strCampo.Substring(0, 3) & "codart = 'A1'", Ditta))
    End Function

    <Fact>
    Public Sub SalvareSostituisceLeRigheDelleTabelleFiglie()
        Dim oCle As ArticleWineEditor = Apri("A1").oClfArti
        frm.ActiveControl = frm.ce15Arti.grPraticheEnologiche
        ' A new practice P2 is added through the toolbar with the practices grid active.
        frm.tlbRecordNuovo.PerformClick()
        CType(frm.dcPraticheEnologiche.Current, DataRowView)("pe_codhhpe") = "P2"
        ' Deleting the variety at position 1 must leave SAN as the only saved variety.
        frm.dcVarieta.Position = 1
        frm.ActiveControl = frm.ce15Arti.grVarieta
        frm.tlbRecordCancella.PerformClick()
        ' Removing the country straight from the list, without the toolbar, must also reach the
        ' database.
        frm.dcPaesiProvenienza.RemoveCurrent()
        ' Clearing the colour through the binding checks that an emptied head field is saved as
        ' well.
        frm.ce15Arti.edAr_hhcodcolore.Text = ""
        frm.ce15Arti.edAr_hhcodcolore.DataBindings(0).WriteValue()
        ' Saving replaces the child rows with the grids' contents: P1 and P2, only SAN, and no
        ' country.
        Assert.True(Salva(oCle))
        Assert.Equal("P1,P2", Salvati("tabhhpren", "pe_codhhpe"))
        Assert.Equal("SAN", Salvati("tabhhvari", "vr_codhhvr"))
        Assert.Equal("", Salvati("tabhhpapr", "pp_codhhpp"))
        Assert.Equal("", Valore("SELECT ar_hhcodcolore FROM artico WHERE ar_codart = 'A1'"))
        ' A successful save leaves no pending changes.
        Assert.False(oCle.bHasChanges)
        Assert.Empty(CommonUtils.Messaggi)
    End Sub

    <Fact>
    Public Sub UnIdTelematicoConUnArticoloIncompletoNonESalvato()
        Dim oCle As ArticleWineEditor = Apri("A1").oClfArti
        ' Once a telematic id is set, the required fields are enforced, and the save is refused
        ' with a single message listing the empty ones.
        oCle.dtrArtiRow("ar_hhidtelematico") = "T1"
        Assert.False(Salva(oCle))
        Assert.StartsWith("L'articolo A1 non è valido. Verificare i dati inseriti. Campi obbligatori vuoti: Atto/Certificato", CommonUtils.Messaggi.Single)
        ' The stored telematic key equals the key computed from the article row.
        Assert.Equal(oCle.PDB_CalcolaChiaveArticolo(), Valore("SELECT ar_hhchiavetelematico FROM artico WHERE ar_codart = 'A1'"))
    End Sub

    <Fact>
    Public Sub IdTelematicoEChiaveDevonoCorrispondereTraGliArticoli()
        ' B1 shares id T1 with A1 but has a different category, one of the key fields.
        Sql("INSERT INTO artico (codditt, ar_codart, ar_hhidtelematico, ar_hhcodcategoria) VALUES (@p0, 'B1', 'T1', '05')", Ditta)
        ' C1 copies A1's key fields, varieties, practice and country, but has a different id, T2.
        Sql("INSERT INTO artico (codditt, ar_codart, ar_hhidtelematico) SELECT codditt, 'C1', 'T2' FROM artico WHERE ar_codart = 'A1'")
        Sql("UPDATE artico SET (ar_hhcodcategoria, ar_hhcoddopigp, ar_hhcodcolore, ar_hhannata) = (SELECT ar_hhcodcategoria, ar_hhcoddopigp, ar_hhcodcolore, ar_hhannata FROM artico WHERE ar_codart = 'A1') WHERE ar_codart = 'C1'")
        Sql("INSERT INTO tabhhvari SELECT codditt, 'C1', vr_codhhvr, vr_percentuale FROM tabhhvari WHERE vr_codart = 'A1'")
        Sql("INSERT INTO tabhhpren VALUES (@p0, 'C1', 'P1')", Ditta)
        Sql("INSERT INTO tabhhpapr VALUES (@p0, 'C1', 'IT')", Ditta)
        Dim oCle As ArticleWineEditor = Apri("A1").oClfArti
        oCle.dtrArtiRow("ar_hhidtelematico") = "T1"
        ' The save result is not checked. The messages are cleared so that only the two checks
        ' below add to them.
        Salva(oCle)
        CommonUtils.Messaggi.Clear()
        ' The same id with different key fields is refused, and the message names A1.
        Assert.False(Apri("B1").oClfArti.TestPreSalva())
        Assert.Equal({"Esistono articoli (A1;) con questo id telematico (T1) che hanno campi chiave diversi"}, CommonUtils.Messaggi)
        ' The same key fields under a different id are refused as well.
        Assert.False(Apri("C1").oClfArti.TestPreSalva())
        Assert.Equal({"Esistono articoli (A1;) con id telematico diverso da quello indicato (T2), ma campi chiave uguali"}, CommonUtils.Messaggi)
        ' Pointing the connection at a missing database makes the lookup fail. TestPreSalva then
        ' returns False and reports the failing query text.
        frm.oApp.strConnessione = New Npgsql.NpgsqlConnectionStringBuilder(frm.oApp.strConnessione) With {.Database = "assente"}.ToString
        CommonUtils.Messaggi.Clear()
        Assert.False(frm.oClfArti.TestPreSalva())
        Assert.Contains("SELECT ar_codart FROM artico", CommonUtils.Messaggi.Single)
    End Sub

    <Fact>
    Public Sub CancellareTogliArticoloERigheFiglie()
        ' Salva(True) deletes the article instead of saving it.
        Assert.True(Apri("A1").oClfArti.Salva(True))
        Assert.Equal(0L, Valore("SELECT count(*) FROM artico WHERE ar_codart = 'A1'"))
        ' The three lists are concatenated, so one empty string proves that all three child tables
        ' lost A1's rows.
        Assert.Equal("", Salvati("tabhhpren", "pe_codhhpe") & Salvati("tabhhvari", "vr_codhhvr") & Salvati("tabhhpapr", "pp_codhhpp"))
    End Sub

End Class
