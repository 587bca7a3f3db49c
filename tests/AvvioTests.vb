''' <summary>The form starts with its 15Gradi tab; the licence check refuses; the DOP/IGP reminder.</summary>
Public Class AvvioTests

    Public Sub New()
        ' Every test starts on a database that has just been emptied and refilled.
        Prepara()
    End Sub

    <Fact>
    Public Sub IlFormHaLaScheda15GradiConIlPannelloImpostato()
        Dim frm As FROMGARTI = NuovoForm()
        Assert.Contains(frm.SolnonexTabPage15Gradi, frm.tsArti.TabPages.Cast(Of TabPage))
        Assert.Same(frm.ce15Arti, frm.SolnonexPanel15Gradi.Controls(0))
        ' codici joins the "cod" column of a combo's DataTable, so each expected string lists the
        ' codes in row order.
        Dim codici = Function(cb As SOLNONEXComboBox) String.Join("", CType(cb.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("cod")))
        Assert.Equal("BCDEFRSTUV", codici(frm.ce15Arti.cbAr_hhgruppouva))
        Assert.Equal("NLD", codici(frm.ce15Arti.cbAr_hhvalorizz))
        Assert.Empty(CommonUtils.Messaggi)
    End Sub

    <Fact>
    Public Sub AllaPrimaAttivazioneLaChiaveVieneRifiutataEIlFormSiChiude()
        ' The loop runs twice: once with no key, once with an arbitrary key stored in regedit;
        ' Chiave15gradi.Decodifica returns "" for every key, so both passes are refused.
        For Each bChiave As Boolean In {False, True}
            If bChiave Then Sql("INSERT INTO regedit VALUES ('ERP', '*', 'ActKey15gradi', 'ChiaveAttivazione', 'QUALSIASI-CHIAVE')")
            Dim frm As FROMGARTI = NuovoForm()
            frm.Show()
            ' The host raises it at the first activation (under Xvfb no window gets activated).
            frm.FRMMGARTI_ActivatedFirst(frm, EventArgs.Empty)
            ' Pending messages are processed before the test checks whether the form was disposed.
            Application.DoEvents()
            Assert.True(frm.IsDisposed)
            ' NuovoForm clears Messaggi on each pass, so index 0 is the first message of that
            ' pass.
            Assert.StartsWith("Modulo 15gradi non attivato. Richiedere la chiave di attivazione", CommonUtils.Messaggi(0))
        Next
    End Sub

    <Fact>
    Public Sub IlPromemoriaDopIgpAvvisaSoloQuandoServe()
        ' Each call builds a new form and raises the first activation; Skip(1) drops the first
        ' message, which is the licence refusal.
        Dim avvisi = Function() As String
                         Dim frm As FROMGARTI = NuovoForm()
                         frm.FRMMGARTI_ActivatedFirst(frm, EventArgs.Empty)
                         Return String.Join("|", CommonUtils.Messaggi.Skip(1))
                     End Function
        ' The user, the password, an update ten days ago and the Chianti code from Prepara leave
        ' nothing to remind.
        Sql("INSERT INTO tabhhdibe (codditt, tb_codhhdibe, tb_utentews, tb_passwordws, tb_ultaggdopigp) VALUES (@p0, 1, 'utente', 'segreta', @p1)", Ditta, Date.Today.AddDays(-10))
        Assert.Equal("", avvisi())
        ' With no DOP/IGP codes in tabhhdi, an update is requested.
        Sql("TRUNCATE tabhhdi")
        Assert.StartsWith("E' necessario procedere con l'aggiornamento dei codici DOP/IGP", avvisi())
        Sql("INSERT INTO tabhhdi VALUES (@p0, 'X', 'X')", Ditta)
        ' With codes present again, an update 91 days ago is past the 90-day limit.
        Sql("UPDATE tabhhdibe SET tb_ultaggdopigp = @p0", Date.Today.AddDays(-91))
        Assert.StartsWith("Sono trascorsi più di 90 giorni", avvisi())
        ' With a blank password, no reminder is given even though the update is overdue.
        Sql("UPDATE tabhhdibe SET tb_passwordws = ''")
        Assert.Equal("", avvisi())
    End Sub

End Class
