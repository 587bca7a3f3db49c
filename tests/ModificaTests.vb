''' <summary>A wine field edited in the tab runs the entity's checks, fills descriptions and derived fields.</summary>
Public Class ModificaTests
    Inherits TestSulForm

    Private ReadOnly ce As SOLNONEX15ARTI

    Public Sub New()
        ce = Apri("A1").ce15Arti
    End Sub

    ''' <summary>Types the value in the field and leaves it: the binding writes it to the article row.</summary>
    Private Sub Digita(ByVal ctl As Control, ByVal strTesto As String)
        ' Setting Text alone does not reach the row. WriteValue pushes it through the first
        ' binding, as leaving the field does, and that runs the checks.
        ctl.Text = strTesto
        ctl.DataBindings(0).WriteValue()
    End Sub

    Private ReadOnly Property Riga As DataRow
        Get
            Return frm.oCleArti.dtrArtiRow
        End Get
    End Property

    <Fact>
    Public Sub UnCodiceTestualeVieneControllatoEDescritto()
        ' A valid category fills its description and the unit-of-measure note, and hides the
        ' supplementary-percentage field.
        Digita(ce.edAr_hhcodcategoria, "20")
        Assert.Equal("Spumante", ce.lbXx_hhcodcategoria.Text)
        Assert.Equal("La categoria scelta prevede l'unità di misura L presente sull'articolo come UM principale.", ce.lbVerificaUM.Text)
        Assert.False(ce.edAr_hhpercsupdoc.Visible)
        ' The unknown category 99 is refused with one message, and both the row and the field keep
        ' the previous value 20.
        Digita(ce.edAr_hhcodcategoria, "99")
        Assert.Equal({"Categoria inesistente."}, CommonUtils.Messaggi)
        Assert.Equal("20", Riga("ar_hhcodcategoria"))
        Assert.Equal("20", ce.edAr_hhcodcategoria.Text)
        ' An empty code is accepted and clears its description.
        Digita(ce.edAr_hhcodcolore, "")
        Assert.Equal("", ce.lbXx_hhcodcolore.Text)
        ' Lower-case input is stored upper-case and described.
        Digita(ce.edAr_hhcodcolore, "r")
        Assert.Equal("R", Riga("ar_hhcodcolore"))
        Assert.Equal("Rosso", ce.lbXx_hhcodcolore.Text)
        ' Without a category there is nothing to check the unit against, so the note is emptied.
        Digita(ce.edAr_hhcodcategoria, "")
        Assert.Equal("", ce.lbVerificaUM.Text)
    End Sub

    <Fact>
    Public Sub UnCodiceNumericoVieneControllatoEZeroLoSvuota()
        ' Numeric codes are checked like the text codes.
        Digita(ce.edAr_hhcodcont, "3")
        Assert.Equal("Pallet", ce.lbXx_hhcodcont.Text)
        ' The unknown container 7 is refused and the row keeps 3.
        Digita(ce.edAr_hhcodcont, "7")
        Assert.Equal({"Codice contenitore inesistente"}, CommonUtils.Messaggi)
        Assert.Equal(3, Riga("ar_hhcodcont"))
        ' Zero counts as no code, so the description is emptied and no message is added.
        Digita(ce.edAr_hhcodcont, "0")
        Assert.Equal("", ce.lbXx_hhcodcont.Text)
        ' Writing the row directly, with no control involved, still fills the description and runs
        ' the existence check.
        Riga("ar_hhcodviti") = 0
        Assert.Equal("", Riga("xx_hhcodviti"))
        Riga("ar_hhcodviti") = 5
        Assert.Equal("Vitigno cinque", Riga("xx_hhcodviti"))
        ' The unknown grape 9 is refused and the previous value 5 is restored, with the message
        ' worded without a final period.
        Riga("ar_hhcodviti") = 9
        Assert.Equal(5, Riga("ar_hhcodviti"))
        Assert.Equal("Codice vitigno inesistente", CommonUtils.Messaggi.Last)
    End Sub

    <Fact>
    Public Sub IlCodiceDopIgpDerivaProvenienzaClassificazioneColoreEZucchero()
        ' The colour B and the DOP/IGP code are inserted so that the lookups below find them.
        Sql("INSERT INTO tabhhco VALUES (@p0, 'B', 'Bianco')", Ditta)
        Sql("INSERT INTO tabhhdi VALUES (@p0, 'D0000000B0000A', 'Prosecco')", Ditta)
        Digita(ce.edAr_hhcodcategoria, "20")
        ' The code is typed in lower case. Once accepted, it fills origin 01 (Italia),
        ' classification D (DOP), colour Bianco and sugar level 11 (Brut), each with its
        ' description.
        Digita(ce.edAr_hhcodDOPIGP, "d0000000b0000a")
        Assert.Equal("Prosecco", ce.lbXx_hhcodDOPIGP.Text)
        Assert.Equal("01", Riga("ar_hhprovenienza"))
        Assert.Equal("Italia", ce.lbXx_hhprovenienza.Text)
        Assert.Equal("D", Riga("ar_hhcodclassificazione"))
        Assert.Equal("DOP", ce.lbXx_hhcodclassificazione.Text)
        Assert.Equal("Bianco", ce.lbXx_hhcodcolore.Text)
        Assert.Equal("11", Riga("ar_hhcodtenorezucchero"))
        Assert.Equal("Brut", ce.lbXx_hhcodtenorezucchero.Text)
        ' An unknown DOP/IGP code is refused, and the field shows the previously accepted code
        ' again.
        Digita(ce.edAr_hhcodDOPIGP, "NONCE")
        Assert.Equal("Codice DOP/IGP inesistente.", CommonUtils.Messaggi.Last)
        Assert.Equal("D0000000B0000A", ce.edAr_hhcodDOPIGP.Text)
    End Sub

    <Fact>
    Public Sub TipoArticoloTipoVinoEStelleAggiornanoICampiCollegati()
        ' The fields are filled first so that the article-type change below can be seen clearing
        ' them.
        Riga("ar_hhcpa") = "W999"
        Riga("ar_hhcodconf") = "C1"
        Riga("ar_hhmetodospu") = "M"
        Riga("ar_hhvuoto") = "S"
        ' Article type A empties the certificate, packaging, sparkling-method and grape fields. It
        ' leaves the empty-container flag untouched.
        Riga("ar_hhtipoart") = "A"
        Assert.Equal("", Riga("ar_hhcpa"))
        Assert.Equal("", Riga("ar_hhcodconf"))
        Assert.Equal("", Riga("ar_hhmetodospu"))
        Assert.Equal(0, Riga("ar_hhcodviti"))
        Assert.Equal("", Riga("xx_hhcodviti"))
        Assert.Equal("S", Riga("ar_hhvuoto"))
        ' The wine type sets the certificate field: T gives W200, S gives W300, and N empties it.
        Riga("ar_hhtipovino") = "T"
        Assert.Equal("W200", Riga("ar_hhcpa"))
        Riga("ar_hhtipovino") = "S"
        Assert.Equal("W300", Riga("ar_hhcpa"))
        Riga("ar_hhtipovino") = "N"
        Assert.Equal("", Riga("ar_hhcpa"))
        ' Setting one star flag to S sets the other to S as well.
        Riga("ar_hhstarmcr") = "S"
        Assert.Equal("S", Riga("ar_hhstarmaf"))
    End Sub

    <Fact>
    Public Sub AnnataSuLottoAzzeraEDisabilitaLAnnata()
        Riga("ar_hhannata") = 2020
        Riga("ar_hhpercannata") = 85
        ' Checking "vintage from lot" stores S, zeroes the vintage and its percentage, and
        ' disables both fields. Unchecking it enables the fields again.
        ce.ckAr_hhannatalotto.Checked = True
        Assert.Equal("S", Riga("ar_hhannatalotto"))
        Assert.Equal(0, Riga("ar_hhannata"))
        Assert.Equal(0D, Riga("ar_hhpercannata"))
        Assert.False(ce.edAr_hhannata.Enabled)
        Assert.False(ce.edAr_hhpercannata.Enabled)
        ce.ckAr_hhannatalotto.Checked = False
        Assert.True(ce.edAr_hhannata.Enabled)
    End Sub

    <Fact>
    Public Sub DistintaVuotiECertificatoVengonoControllati()
        Sql("INSERT INTO distbas VALUES (@p0, 'DB1', 'Vuoti')", Ditta)
        ' An existing bill of materials is accepted in lower case and stored upper-case.
        Digita(ce.edAr_hhcoddbvuotiforn, "db1")
        Assert.Equal("DB1", Riga("ar_hhcoddbvuotiforn"))
        ' DB2 has no bill of materials, so it is refused.
        Digita(ce.edAr_hhcoddbvuotiforn, "DB2")
        Assert.Equal("Non esiste distinta base per questo articolo", CommonUtils.Messaggi.Last)
        ' A value containing "|" is refused with the quotes message, and the row keeps DB1.
        Digita(ce.edAr_hhcoddbvuotiforn, "A|B")
        Assert.StartsWith("Il Codice distinta base non può contenere apici", CommonUtils.Messaggi.Last)
        Assert.Equal("DB1", Riga("ar_hhcoddbvuotiforn"))
        ' The certificate number is upper-cased in the field.
        Digita(ce.edAr_hhnumcertDOP, "ab12")
        Assert.Equal("AB12", ce.edAr_hhnumcertDOP.Text)
    End Sub

    <Fact>
    Public Sub UnCampoLasciatoSenzaDigitareNonCambiaLArticolo()
        ' Moving focus across the fields without typing must derive nothing, add no message and
        ' leave the article unchanged.
        frm.ActiveControl = ce.edAr_hhcodDOPIGP
        frm.ActiveControl = ce.edAr_hhcoddbvuotiforn
        frm.ActiveControl = ce.edAr_hhcodcategoria
        Assert.Equal("", Riga("ar_hhprovenienza"))
        Assert.Equal("", Riga("ar_hhcodclassificazione"))
        Assert.Empty(CommonUtils.Messaggi)
        Assert.False(frm.oCleArti.bHasChanges)
        frm.ActiveControl = ce.edAr_hhcodDOPIGP
        ' This time the text is typed but not written through the binding. Leaving the field is
        ' enough to store the code and derive origin and classification.
        ce.edAr_hhcodDOPIGP.Text = "d0000000r0000a"
        frm.ActiveControl = ce.edAr_hhcodcategoria
        Assert.Equal("01", Riga("ar_hhprovenienza"))
        Assert.Equal("D", Riga("ar_hhcodclassificazione"))
    End Sub

    <Fact>
    Public Sub UnaPercentualeOltreCentoNonArrivaAllaRiga()
        ' A value above 100 is not written to the row, so it stays at zero, while 50 goes through.
        Digita(ce.edAr_hhpercIGP, "150")
        Assert.Equal(0D, CDec(Riga("ar_hhpercigp")))
        Digita(ce.edAr_hhpercIGP, "50")
        Assert.Equal(50D, CDec(Riga("ar_hhpercigp")))
    End Sub

End Class
