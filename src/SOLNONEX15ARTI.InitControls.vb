' Sets up the editors, grids and combo boxes for the ar_hh article fields of an article user
' control, and handles a few of its events. SOLNONEXSetParam stores the menu, application, field
' name, call parameters and parent form in fields, then calls InitControls and ApplicaConfUI, so
' those fields must be filled before either runs. InitControls configures each control inside a
' pair of oParent.InitControlsBeginEndInit calls and binds two combo boxes to small in-memory code
' tables. Entity events are passed on to the parent form. The annata-on-lot checkbox keeps the
' annata and its percentage at zero in oCleArti.dtrArtiRow, with their editors disabled, while it
' is checked.
Partial Public Class SOLNONEX15ARTI
    Inherits SOLNONEXUserControl


#Region " Gestione Testata "
    ''' <summary>
    ''' Configures every editor and grid column once, then binds the two combo boxes. It relies on
    ''' oMenu, oApp and oParent being set already, which SOLNONEXSetParam does before calling it.
    ''' </summary>
    Public Overridable Sub InitControls()
        ' Opening half of the bracket; the call with True at the end closes it. An exception
        ' inside the Try below is caught and dropped, so the closing call still runs even if
        ' configuration stops partway through.
        oParent.InitControlsBeginEndInit(Me)
        Try
            SolnonexFLP15GA.SOLNONEXSetParam(oMenu, "SolnonexFLP15GA")

            ' The three alcohol-grade editors share the numeric format from oApp.FormatImporti and
            ' the same numeric arguments. Resa, annata and later counters pass the literal format
            ' "0" instead.
            edAr_hhgradalc.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174001, "Grado alcolico effettivo"), oApp.FormatImporti, 5, 0, 99)
            edAr_hhgradalcpot.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174003, "Grado alcolico potenziale"), oApp.FormatImporti, 5, 0, 99)
            edAr_hhgradomin.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174004, "Grado alcolico minimo"), oApp.FormatImporti, 5, 0, 99)
            edAr_hhresa.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174005, "Resa Kg/ha"), "0", 9, 0, 99999)
            edAr_hhannata.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174006, "Annata"), "0", 4, 0, 9999)
            ' Checkbox values are passed as the pair "S"/"N". The
            ' ckAr_hhannatalotto_CheckedChanged handler below reacts to this box.
            ckAr_hhannatalotto.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454175017, "Annata su lotto"), "S", "N")
            edAr_hhpercsupdoc.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174007, "Percentuale supero DOC"), "0", 2, 0, 99)
            ' Only a label is given here. The item lists for both combo boxes are attached at the
            ' end of this method.
            cbAr_hhvalorizz.SOLNONEXSetParam(oApp.Tr(Me, 129055175454174011, "Valorizzazione"))
            cbAr_hhgruppouva.SOLNONEXSetParam(oApp.Tr(Me, 129055175454174012, "Raggruppamento"))
            ckAr_hhvuoto.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174017, "Vuoto"), "S", "N")
            ' Text-style overload: a label, a number and a flag, with no format string.
            edAr_hhcodconf.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174024, "Codice confezione"), 10, True)
            edAr_hhtipovinificazione.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174029, "Tipo vinificazione"), 1, True)
            ' The SOLNONEXSetParamTabe variant is used only here and for the distinta base vuoti
            ' field below.
            edAr_hhartsupero.SOLNONEXSetParamTabe(oMenu, oApp.Tr(Me, 129055175454174031, "Codice articolo supero"), 1, True)
            edAr_hhcpa.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174032, "Codice CPA"), 4, True)
            edAr_hhtaric.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174033, "Codice TARIC"), 2, True)
            edAr_hhcadd.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174034, "Codice CADD"), 4, True)
            ' Configured as a numeric editor and then given a zoom, unlike the code editors that
            ' follow, which are text editors with a zoom.
            edAr_hhcodcont.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174035, "Codice pallet"), "0", 4, 0, 9999)
            edAr_hhcodcont.SOLNONEXSetParamZoom("ZOOMTABHHCN")
            edAr_hhidtelematico.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454334018, "ID Telematico"), 30, True)
            edAr_hhcodcategoria.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454334018, "Categoria"), 30, True)
            edAr_hhcodcategoria.SOLNONEXSetParamZoom("ZOOMTABHHCT")
            edAr_hhcodcolore.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454344018, "Codice Colore"), 30, True)
            edAr_hhcodcolore.SOLNONEXSetParamZoom("ZOOMTABHHCO")
            edAr_hhcodzonaviticola.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454354018, "Codice Zona Viticola"), 30, True)
            edAr_hhcodzonaviticola.SOLNONEXSetParamZoom("ZOOMTABHHZV")
            edAr_hhattocert.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454364018, "Atto/Certificato "), 30, True)
            edAr_hhattocert.SOLNONEXSetParamZoom("ZOOMTABHHAC")
            edAr_hhcodclassificazione.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454374018, "Codice Classificazione"), 30, True)
            edAr_hhcodclassificazione.SOLNONEXSetParamZoom("ZOOMTABHHCL")
            edAr_hhcodDOPIGP.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454384018, "Codice DOP-IGP"), 30, True)
            edAr_hhcodDOPIGP.SOLNONEXSetParamZoom("ZOOMDOPIGP")
            edAr_hhprovenienza.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454394018, "Provenienza"), 30, True)
            edAr_hhprovenienza.SOLNONEXSetParamZoom("ZOOMTABHHPR")
            edAr_hhcodsottozona.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454404018, "Codice Sottozona/Zona"), 30, True)
            edAr_hhcodsottozona.SOLNONEXSetParamZoom("ZOOMTABHHSZ")
            edAr_hhcodvigna.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454414018, "Codice vigna "), 30, True)
            edAr_hhcodvigna.SOLNONEXSetParamZoom("ZOOMTABHHVG")
            edAr_hhcodbiologico.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454424018, "Codice Biologico"), 30, True)
            edAr_hhcodbiologico.SOLNONEXSetParamZoom("ZOOMTABHHBI")
            edAr_hhcodtenorezucchero.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454434018, "Codice Tenore zucchero"), 30, True)
            edAr_hhcodtenorezucchero.SOLNONEXSetParamZoom("ZOOMTABHHTZ")
            edAr_hhcodstatofisico.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454444018, "Codice Stato fisico"), 30, True)
            edAr_hhcodstatofisico.SOLNONEXSetParamZoom("ZOOMTABHHSF")
            edAr_hhcodebacchus.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454454018, "Codice E-Bacchus"), 30, True)
            edAr_hhcodebacchus.SOLNONEXSetParamZoom("ZOOMTABHHEB")
            edAr_hhmetodoPE.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454454018, "Codice Metodo PE"), 30, True)
            edAr_hhmetodoPE.SOLNONEXSetParamZoom("ZOOMTABHHMP")
            edAr_hhtrattamento.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454454018, "Codice Trattamento"), 30, True)
            edAr_hhtrattamento.SOLNONEXSetParamZoom("ZOOMTABHHTR")
            ' Date editor overload: only the label and the flag.
            edAr_hhdatacertDOP.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454428115, "Data Certificazione DOP"), True)
            edAr_hhnumcertDOP.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454474034, "Numero Certificazione DOP"), 250, True)
            edAr_hhaltrevarieta.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454484034, "Altre Varietà"), 250, True)
            edAr_hhcodpartita.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454484734, "Codice partita"), 30, True)
            edAr_hhorigineuve.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454494034, "Origine uve"), 3, True)
            ' The format "0.0000" differs from oApp.FormatImporti and is fixed to four decimals.
            edAr_hhmassavolumica.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 1290551754545074002, "Massa volumica"), "0.0000", 11, 0, 999999)
            edAr_hhgradalctot.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454514001, "Grado alcolico totale"), oApp.FormatImporti, 5, 0, 99)
            ' The two percentage editors pass 100 as their last argument, where the grade editors
            ' pass 99.
            edAr_hhpercIGP.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454524001, "Percentuale IGP"), oApp.FormatImporti, 5, 0, 100)
            edAr_hhpercannata.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454534001, "Percentuale annata"), oApp.FormatImporti, 5, 0, 100)
            edAr_hhgradacid.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454514001, "Grado acidità"), oApp.FormatImporti, 5, 0, 99)
            edAr_hhgginvecchiam.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 129055175454174006, "Giorni invecchiamento"), "0", 6, 0, 999999)



            edAr_hhcoddbvuotiforn.SOLNONEXSetParamTabe(oMenu, oApp.Tr(Me, 129055175454174076, "Distinta base vuoti fornitore"), 311, True)

            ' Each of the four detail grids follows one pattern. The grid gets a label, each
            ' column is configured, the code column gets a zoom, the article-code column is hidden
            ' and read-only, any description column is read-only, and the row indicator is shown.
            grvPraticheEnologiche.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 128230023165476644, "Griglia pratiche enologiche"))
            pe_codart.SOLNONEXSetParamSTR(oMenu, "Codice articolo", 50, True)
            pe_codhhpe.SOLNONEXSetParamSTR(oMenu, "Codice pratica", 30, True)
            pe_codhhpe.SOLNONEXSetParamZoom("ZOOMTABHHPE")
            xx_deshhpe.SOLNONEXSetParamSTR(oMenu, "Descrizione pratica", 250, True)
            ' The article-code column is hidden and read-only, so the user never edits the link
            ' between a grid row and the article.
            grvPraticheEnologiche.Columns("pe_codart").Visible = False
            grvPraticheEnologiche.Columns("pe_codart").OptionsColumn.ReadOnly = True
            grvPraticheEnologiche.Columns("xx_deshhpe").OptionsColumn.ReadOnly = True
            grvPraticheEnologiche.OptionsView.ShowIndicator = True

            grvMenzioniTradizionali.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 128230023165576644, "Griglia menzioni tradizionali"))
            mt_codart.SOLNONEXSetParamSTR(oMenu, "Codice articolo", 50, True)
            mt_codhhmt.SOLNONEXSetParamSTR(oMenu, "Codice menzione", 30, True)
            mt_codhhmt.SOLNONEXSetParamZoom("ZOOMTABHHMT")
            xx_deshhmt.SOLNONEXSetParamSTR(oMenu, "Descrizione menzione", 250, True)
            grvMenzioniTradizionali.Columns("mt_codart").Visible = False
            grvMenzioniTradizionali.Columns("mt_codart").OptionsColumn.ReadOnly = True
            grvMenzioniTradizionali.Columns("xx_deshhmt").OptionsColumn.ReadOnly = True
            grvMenzioniTradizionali.OptionsView.ShowIndicator = True

            grvVarieta.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 128230023165676644, "Griglia varietà"))
            vr_codart.SOLNONEXSetParamSTR(oMenu, "Codice articolo", 50, True)
            vr_codhhvr.SOLNONEXSetParamSTR(oMenu, "Codice varietà", 30, True)
            ' This is the only grid column configured as numeric. It uses oApp.FormatImporti and
            ' passes 100 as its last argument, like the percentage editors.
            vr_percentuale.SOLNONEXSetParamNUM(oMenu, "Percentuale", oApp.FormatImporti, 6, 0, 100)
            vr_codhhvr.SOLNONEXSetParamZoom("ZOOMTABHHVR")
            xx_deshhvr.SOLNONEXSetParamSTR(oMenu, "Descrizione varietà", 250, True)
            grvVarieta.Columns("vr_codart").Visible = False
            grvVarieta.Columns("vr_codart").OptionsColumn.ReadOnly = True
            grvVarieta.Columns("xx_deshhvr").OptionsColumn.ReadOnly = True
            grvVarieta.OptionsView.ShowIndicator = True

            ' This grid has no zoom and no description column, so it only applies the hide and
            ' read-only steps to pp_codart.
            grvPaesiProvenienza.SOLNONEXSetParam(oMenu, oApp.Tr(Me, 128230023165776644, "Griglia paesi"))
            pp_codart.SOLNONEXSetParamSTR(oMenu, "Codice articolo", 50, True)
            pp_codhhpp.SOLNONEXSetParamSTR(oMenu, "Codice paese", 3, True)
            grvPaesiProvenienza.Columns("pp_codart").Visible = False
            grvPaesiProvenienza.Columns("pp_codart").OptionsColumn.ReadOnly = True
            grvPaesiProvenienza.OptionsView.ShowIndicator = True

            ' SOLNONEXSetRichiesto is applied only to the editors listed here. The other editors
            ' configured above do not receive it.
            edAr_hhidtelematico.SOLNONEXSetRichiesto()
            edAr_hhcodcategoria.SOLNONEXSetRichiesto()
            edAr_hhattocert.SOLNONEXSetRichiesto()
            edAr_hhcodclassificazione.SOLNONEXSetRichiesto()
            edAr_hhcodDOPIGP.SOLNONEXSetRichiesto()
            edAr_hhcodebacchus.SOLNONEXSetRichiesto()
            edAr_hhprovenienza.SOLNONEXSetRichiesto()
            edAr_hhorigineuve.SOLNONEXSetRichiesto()
            edAr_hhcodzonaviticola.SOLNONEXSetRichiesto()
            edAr_hhaltrevarieta.SOLNONEXSetRichiesto()

            edAr_hhcodsottozona.SOLNONEXSetRichiesto()
            edAr_hhcodvigna.SOLNONEXSetRichiesto()
            edAr_hhcodcolore.SOLNONEXSetRichiesto()
            edAr_hhcodbiologico.SOLNONEXSetRichiesto()
            ' edAr_hhannata and edAr_hhpercannata are in this list, yet the annata-on-lot handler
            ' disables them and sets their values to 0.
            edAr_hhannata.SOLNONEXSetRichiesto()
            edAr_hhpercannata.SOLNONEXSetRichiesto()
            edAr_hhmassavolumica.SOLNONEXSetRichiesto()
            edAr_hhcodstatofisico.SOLNONEXSetRichiesto()
            edAr_hhdatacertDOP.SOLNONEXSetRichiesto()
            edAr_hhnumcertDOP.SOLNONEXSetRichiesto()
            edAr_hhcodpartita.SOLNONEXSetRichiesto()

            ' Both tables exist only as combo data sources. Each has a "cod" column, whose value
            ' is stored, and a "val" column, which is shown.
            Dim d_hhTableGruppoUva As New DataTable
            Dim d_hhTableValorizz As New DataTable

            With d_hhTableGruppoUva
                .Columns.Add("cod", GetType(String))
                .Columns.Add("val", GetType(String))

                ' Each single-letter code maps to one label. For example, selecting "Rossa IGT"
                ' stores "T" through ValueMember.
                .Rows.Add("B", "Bianca")
                .Rows.Add("C", "Bianca DOC")
                .Rows.Add("D", "Bianca IGT")
                .Rows.Add("E", "Bianca Supero")
                .Rows.Add("F", "Bianca Declassamento")
                .Rows.Add("R", "Rossa")
                .Rows.Add("S", "Rossa DOC")
                .Rows.Add("T", "Rossa IGT")
                .Rows.Add("U", "Rossa Supero")
                .Rows.Add("V", "Rossa Declassamento")
                ' AcceptChanges leaves the added rows in the Unchanged state before the table is
                ' bound.
                .AcceptChanges()

            End With

            ' DataSource is assigned before ValueMember and DisplayMember, the same order used for
            ' cbAr_hhvalorizz below.
            With cbAr_hhgruppouva
                .DataSource = d_hhTableGruppoUva
                .ValueMember = "cod"
                .DisplayMember = "val"
            End With

            With d_hhTableValorizz
                .Columns.Add("cod", GetType(String))
                .Columns.Add("val", GetType(String))

                ' Three valuation codes: "N" Nessuno, "L" Listino and "D" Distinta base.
                .Rows.Add("N", "Nessuno")
                .Rows.Add("L", "Listino")
                .Rows.Add("D", "Distinta base")
                .AcceptChanges()

            End With
            With cbAr_hhvalorizz
                .DataSource = d_hhTableValorizz
                .ValueMember = "cod"
                .DisplayMember = "val"
            End With

        Catch ex As Exception
        End Try

        ' Closing half of the bracket opened at the start. It sits outside the Try, so it runs
        ' after both a full and a partial configuration.
        oParent.InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Entry point for the host. The assignment order matters because oApp is read from the menu
    ''' just stored, and InitControls needs oParent. Any error, including one thrown before
    ''' InitControls reaches its own Try, is reported through GestErr.
    ''' </summary>
    Public Sub SOLNONEXSetParam(ByRef Menu As CLE__MENU, ByVal NomeCampo As String, ByVal ChildChiamante As String, ByRef Param As CallParams)
        Try
            oMenu = Menu
            oApp = oMenu.oApp
            strNomeCampo = NomeCampo
            oCallParams = Param
            ' The parent is the containing form cast to FRM__CHIL. If the control has no form yet,
            ' oParent stays Nothing, and the first call in InitControls throws into the Catch
            ' below.
            oParent = CType(FindForm(), FRM__CHIL)
            'Inizializzazione Controlli
            InitControls()
            ' ApplicaConfUI runs after InitControls, so it acts on controls that are already
            ' configured.
            ApplicaConfUI()
        Catch ex As Exception
            GestErr(ex, Me, "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the designer layout and then fixes the minimum size.
    ''' </summary>
    Sub New()
        MyBase.New()
        'Chiamata richiesta dalla finestra di progettazione Windows Form.
        InitializeComponent()
        ' Read after InitializeComponent, so the minimum size equals the designed size and the
        ' control cannot shrink below its layout.
        Me.MinimumSize = MyBase.Size
    End Sub

    Public Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As SOLNONEXEventArgs)
        Try

            ' No handling happens here. Every entity event is forwarded to the parent form, and
            ' only errors are caught locally.
            oParent.GestisciEventiEntity(sender, e)

        Catch ex As Exception
            GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box clears the annata and the annata percentage in the current article row and
    ''' disables both editors. Unchecking re-enables the editors but does not restore the cleared
    ''' values.
    ''' </summary>
    Public Overridable Sub ckAr_hhannatalotto_CheckedChanged(sender As Object, e As EventArgs) Handles ckAr_hhannatalotto.CheckedChanged
        If ckAr_hhannatalotto.Checked Then
            ' The row may be Nothing when no article is loaded; only the editors are toggled then.
            ' A value is written only when it is above zero, so a stored annata of 3 becomes 0,
            ' while an existing 0 is left untouched.
            If Not oCleArti.dtrArtiRow Is Nothing AndAlso NTSCInt(oCleArti.dtrArtiRow("ar_hhannata")) > 0 Then
                oCleArti.dtrArtiRow("ar_hhannata") = 0
            End If
            edAr_hhannata.Enabled = False
            If Not oCleArti.dtrArtiRow Is Nothing AndAlso NTSCDec(oCleArti.dtrArtiRow("ar_hhpercannata")) > 0 Then
                oCleArti.dtrArtiRow("ar_hhpercannata") = 0
            End If
            edAr_hhpercannata.Enabled = False
        Else
            ' The else branch only re-enables the editors. Values zeroed while the box was checked
            ' stay at 0 until the user enters new ones.
            edAr_hhannata.Enabled = True
            edAr_hhpercannata.Enabled = True
        End If
    End Sub

End Class
