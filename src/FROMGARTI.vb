' Adds a wine-data tab (ce15Arti) to the inherited article maintenance form. It binds the ARTICO
' wine columns and four secondary tables (practices, traditional terms, varieties, countries of
' origin) to the tab's editors and grids, and checks an activation key when the form first
' activates. Each time a record loads, SetStato1 asks the ArticleWineEditor to reopen the
' secondary tables, rebinds them through the four shared BindingSources, and then shows, hides,
' enables or disables parts of the tab based on the current row of dcArti. Entity events and the
' toolbar's new, delete and restore buttons are routed to the same helpers and to whichever
' secondary grid has focus.
Imports DevExpress.XtraEditors
Imports CommonUtils

Partial Public Class FROMGARTI
  Inherits FRMMGARTI

#Region " Dichiarazioni Variabili Locali "
  ''' <summary>
  ''' One BindingSource per secondary grid, created once with the form; PDB_BindingTabelleSecondarie
  ''' only swaps their DataSource, so the grids keep the same source object across records.
  ''' </summary>
  Public dcPraticheEnologiche As New BindingSource
  Public dcMenzioniTradizionali As New BindingSource
  Public dcVarieta As New BindingSource
  Public dcPaesiProvenienza As New BindingSource
#End Region '  Dichiarazioni Variabili Locali

#Region "Collection su clase clfArti"
  ''' <summary>
  ''' Backing field for oClfArti; it stays Nothing until first read, unless a caller sets it.
  ''' </summary>
  Public _oClfArti As ArticleWineEditor
  ''' <summary>
  ''' Lazily falls back to the inherited oCleArti on first read, so oClfArti and oCleArti refer to
  ''' the same editor unless a value is set explicitly.
  ''' </summary>
  Public Property oClfArti() As ArticleWineEditor
    Get
      If _oClfArti Is Nothing Then
        _oClfArti = oCleArti
      End If
      Return _oClfArti
    End Get
    Set(ByVal value As ArticleWineEditor)
      _oClfArti = value
    End Set
  End Property
#End Region 'Collection su clase clfArti

#Region "Binding"
  ''' <summary>
  ''' The base bindings run first, then the wine-tab controls are mapped to their ARTICO columns
  ''' before the form-level binding is applied.
  ''' </summary>
  Public Overrides Sub Bindcontrols()

    MyBase.Bindcontrols()

    'Tabella Articoli
    ce15Arti.edAr_hhgradalc.SOLNONEXDbField = "ARTICO.ar_hhgradalc"
    ce15Arti.cbAr_hhgruppouva.SOLNONEXDbField = "ARTICO.ar_hhgruppouva"
    ce15Arti.cbAr_hhvalorizz.SOLNONEXDbField = "ARTICO.ar_hhvalorizz"
    ce15Arti.ckAr_hhvuoto.SOLNONEXText.SOLNONEXDbField = "ARTICO.ar_hhvuoto"
    ce15Arti.edAr_hhcodconf.SOLNONEXDbField = "ARTICO.ar_hhcodconf"
    ce15Arti.edAr_hhgradalcpot.SOLNONEXDbField = "ARTICO.ar_hhgradalcpot"
    ce15Arti.edAr_hhannata.SOLNONEXDbField = "ARTICO.ar_hhannata"
    ce15Arti.ckAr_hhannatalotto.SOLNONEXText.SOLNONEXDbField = "ARTICO.ar_hhannatalotto"
    ce15Arti.edAr_hhgradomin.SOLNONEXDbField = "ARTICO.ar_hhgradomin"
    ce15Arti.edAr_hhresa.SOLNONEXDbField = "ARTICO.ar_hhresa"
    ce15Arti.edAr_hhpercsupdoc.SOLNONEXDbField = "ARTICO.ar_hhpercsupdoc"
    ce15Arti.edAr_hhartsupero.SOLNONEXDbField = "ARTICO.ar_hhartsupero"
    ce15Arti.edAr_hhtipovinificazione.SOLNONEXDbField = "ARTICO.ar_hhtipovinificazione"
    ce15Arti.lbXx_hhartsupero.SOLNONEXDbField = "ARTICO.xx_hhartsupero"
    ce15Arti.edAr_hhcpa.SOLNONEXDbField = "ARTICO.ar_hhcpa"
    ce15Arti.edAr_hhtaric.SOLNONEXDbField = "ARTICO.ar_hhtaric"
    ce15Arti.edAr_hhcadd.SOLNONEXDbField = "ARTICO.ar_hhcadd"
    ' This label is mapped to the base column ar_codnomc rather than to an ar_hh or xx_hh wine
    ' column.
    ce15Arti.lbXx_hhNC.SOLNONEXDbField = "ARTICO.ar_codnomc"
    ce15Arti.edAr_hhcodcont.SOLNONEXDbField = "ARTICO.ar_hhcodcont"
    ce15Arti.lbXx_hhcodcont.SOLNONEXDbField = "ARTICO.xx_hhcodcont"
    ce15Arti.edAr_hhpercannata.SOLNONEXDbField = "ARTICO.ar_hhpercannata"
    ce15Arti.edAr_hhnumcertDOP.SOLNONEXDbField = "ARTICO.ar_hhnumcertDOP"
    ce15Arti.edAr_hhdatacertDOP.SOLNONEXDbField = "ARTICO.ar_hhdatacertDOP"
    ce15Arti.edAr_hhmassavolumica.SOLNONEXDbField = "ARTICO.ar_hhmassavolumica"
    ce15Arti.edAr_hhgradalctot.SOLNONEXDbField = "ARTICO.ar_hhgradalctot"
    ce15Arti.edAr_hhorigineuve.SOLNONEXDbField = "ARTICO.ar_hhorigineuve"
    ce15Arti.edAr_hhpercIGP.SOLNONEXDbField = "ARTICO.ar_hhpercIGP"
    ce15Arti.edAr_hhcodzonaviticola.SOLNONEXDbField = "ARTICO.ar_hhcodzonaviticola"
    ce15Arti.edAr_hhcodcolore.SOLNONEXDbField = "ARTICO.ar_hhcodcolore"
    ce15Arti.edAr_hhidtelematico.SOLNONEXDbField = "ARTICO.ar_hhidtelematico"
    ce15Arti.edAr_hhcodcategoria.SOLNONEXDbField = "ARTICO.ar_hhcodcategoria"
    ce15Arti.edAr_hhattocert.SOLNONEXDbField = "ARTICO.ar_hhattocert"
    ce15Arti.edAr_hhcodclassificazione.SOLNONEXDbField = "ARTICO.ar_hhcodclassificazione"
    ce15Arti.edAr_hhcodDOPIGP.SOLNONEXDbField = "ARTICO.ar_hhcodDOPIGP"
    ce15Arti.edAr_hhprovenienza.SOLNONEXDbField = "ARTICO.ar_hhprovenienza"
    ce15Arti.edAr_hhcodsottozona.SOLNONEXDbField = "ARTICO.ar_hhcodsottozona"
    ce15Arti.edAr_hhcodvigna.SOLNONEXDbField = "ARTICO.ar_hhcodvigna"
    ce15Arti.edAr_hhcodbiologico.SOLNONEXDbField = "ARTICO.ar_hhcodbiologico"
    ce15Arti.edAr_hhcodtenorezucchero.SOLNONEXDbField = "ARTICO.ar_hhcodtenorezucchero"
    ce15Arti.edAr_hhcodstatofisico.SOLNONEXDbField = "ARTICO.ar_hhcodstatofisico"
    ce15Arti.edAr_hhcodebacchus.SOLNONEXDbField = "ARTICO.ar_hhcodebacchus"
    ce15Arti.edAr_hhmetodoPE.SOLNONEXDbField = "ARTICO.ar_hhmetodoPE"
    ce15Arti.edAr_hhtrattamento.SOLNONEXDbField = "ARTICO.ar_hhtrattamento"
    ce15Arti.edAr_hhgradacid.SOLNONEXDbField = "ARTICO.ar_hhgradacid"
    ce15Arti.edAr_hhgginvecchiam.SOLNONEXDbField = "ARTICO.ar_hhgginvecchiam"
    ce15Arti.edAr_hhcodpartita.SOLNONEXDbField = "ARTICO.ar_hhcodpartita"
    ce15Arti.edAr_hhcoddbvuotiforn.SOLNONEXDbField = "ARTICO.ar_hhcoddbvuotiforn"
    ce15Arti.lbXx_hhcodcategoria.SOLNONEXDbField = "ARTICO.xx_hhcodcategoria"
    ce15Arti.lbXx_hhcodzonaviticola.SOLNONEXDbField = "ARTICO.xx_hhcodzonaviticola"
    ce15Arti.lbXx_hhcodcolore.SOLNONEXDbField = "ARTICO.xx_hhcodcolore"
    ce15Arti.lbXx_hhattocert.SOLNONEXDbField = "ARTICO.xx_hhattocert"
    ce15Arti.lbXx_hhcodclassificazione.SOLNONEXDbField = "ARTICO.xx_hhcodclassificazione"
    ce15Arti.lbXx_hhcodDOPIGP.SOLNONEXDbField = "ARTICO.xx_hhcodDOPIGP"
    ce15Arti.lbXx_hhprovenienza.SOLNONEXDbField = "ARTICO.xx_hhprovenienza"
    ce15Arti.lbXx_hhcodsottozona.SOLNONEXDbField = "ARTICO.xx_hhcodsottozona"
    ce15Arti.lbXx_hhcodvigna.SOLNONEXDbField = "ARTICO.xx_hhcodvigna"
    ce15Arti.lbXx_hhcodbiologico.SOLNONEXDbField = "ARTICO.xx_hhcodbiologico"
    ce15Arti.lbXx_hhcodtenorezucchero.SOLNONEXDbField = "ARTICO.xx_hhcodtenorezucchero"
    ce15Arti.lbXx_hhcodstatofisico.SOLNONEXDbField = "ARTICO.xx_hhcodstatofisico"
    ce15Arti.lbXx_hhcodebacchus.SOLNONEXDbField = "ARTICO.xx_hhcodebacchus"
    ce15Arti.lbXx_hhmetodoPE.SOLNONEXDbField = "ARTICO.xx_hhmetodoPE"
    ce15Arti.lbXx_hhtrattamento.SOLNONEXDbField = "ARTICO.xx_hhtrattamento"

    PDB_BindingTabelleSecondarie()

    ' All SOLNONEXDbField names above and the secondary bindings must be set before the form is bound
    ' to dcArti.
    SOLNONEXFormAddDataBinding(dcArti, Me)


  End Sub

  ''' <summary>
  ''' Points each grid's BindingSource at its table in dsArti. It is called from Bindcontrols and
  ''' again from SetStato1 after the tables are reopened, so the grids show the newly loaded rows
  ''' for the current article.
  ''' </summary>
  Public Overridable Sub PDB_BindingTabelleSecondarie()

    ' Tabella TABHHPREN, Pratiche Enologiche
    dcPraticheEnologiche.DataSource = dsArti.Tables("TABHHPREN")
    ce15Arti.grPraticheEnologiche.DataSource = dcPraticheEnologiche

    ' Tabella TABHHMETR, Menzioni Tradizionali
    dcMenzioniTradizionali.DataSource = dsArti.Tables("TABHHMETR")
    ce15Arti.grMenzioniTradizionali.DataSource = dcMenzioniTradizionali

    ' Tabella TABHHVARI, Varieta
    dcVarieta.DataSource = dsArti.Tables("TABHHVARI")
    ce15Arti.grVarieta.DataSource = dcVarieta

    ' Tabella TABHHPAPR, Paesi di provenienza
    dcPaesiProvenienza.DataSource = dsArti.Tables("TABHHPAPR")
    ce15Arti.grPaesiProvenienza.DataSource = dcPaesiProvenienza

  End Sub
#End Region

#Region "Inizializzazione Controlli"
  ''' <summary>
  ''' Runs after the base initialisation; it passes the menu and the shared editor to the wine tab,
  ''' and sets up the conversion field with a five-decimal format.
  ''' </summary>
  Public Overrides Sub InitControls()
    MyBase.InitControls()

    Try
      ce15Arti.SOLNONEXSetParam(oMenu, "15GRADI", "BNMGARTI", Nothing)
      ce15Arti.oCleArti = oCleArti

      edAr_conver.SOLNONEXSetParam(oMenu, "Conversione", "0.00000")

    Catch ex As Exception

    End Try
  End Sub
#End Region

#Region "Gestione Eventi Maschera"
  ''' <summary>
  ''' The activation key is checked only on the first activation; when the check fails the form is
  ''' closed, and the DOP/IGP update check is then invoked on oClfArti.
  ''' </summary>
  Public NotOverridable Overrides Sub FRMMGARTI_ActivatedFirst(sender As Object, e As EventArgs)
    MyBase.FRMMGARTI_ActivatedFirst(sender, e)
    If ControlloChiaveAttivazione() = False Then
      Close()
    End If

    oClfArti.ControlloAggiornamentoDopIGP()
  End Sub

  ''' <summary>
  ''' Reads the PDB_SoloAccise option with default "0". CBool on the string gives False for "0" and
  ''' True for a nonzero number such as "1"; SetStato1 uses the flag to hide most of the wine
  ''' frames.
  ''' </summary>
  Public Overrides Sub FRMMGARTI_Load(sender As Object, e As EventArgs)
    MyBase.FRMMGARTI_Load(sender, e)
    oClfArti.PDB_SoloAccise = CBool(oMenu.GetSettingBus("BSMGARTI", "OPZIONI", ".", "PDB_SoloAccise", "0", " ", "0"))

  End Sub

  ''' <summary>
  ''' Returns True in demo mode, or when the decoded activation key matches this installation; in
  ''' every other case, including exceptions, the Finally block shows the not-activated message.
  ''' </summary>
  Private Function ControlloChiaveAttivazione() As Boolean
    Dim blnRet As Boolean = False
    Dim dsPassword As New DataSet
    Dim strUtenti As String = ""
    Dim strBUSNET_VERSION As String = ""
    Dim strBUSNET_SERVICERELEASE As String = ""
    Dim strMatricola As String = ""
    Dim strPartitaiva As String = ""
    Dim strMatricola15gradi As String = ""
    Dim strChiaveAttivazione As String = ""
    Dim strDecodificaChiave As String = ""
    Dim arrDatiChiaveAttivazione() As String
    Dim r As DataRow

    Try
      If oApp.ActKey.Demo = "S" Then
        blnRet = True

      Else
        ' GetActkey fills dsPassword with the ACTKEY and ACTKEY15 tables; when it returns False,
        ' blnRet stays False and only the Finally message runs.
        If oClfArti.oClhArti.GetActkey(oApp.Profilo, My.Computer.Name, dsPassword) Then
          strUtenti = oApp.ActKey.Utenti.ToString
          strBUSNET_VERSION = oApp.BUSNET_VERSION.ToString()
          ' Only the text before the first space is kept, upper-cased; for example a release of
          ' "sr3 beta" becomes "SR3".
          strBUSNET_SERVICERELEASE = oApp.BUSNET_SERVICERELEASE.Split(" "c)(0).ToUpper()

          'Recupero dati
          For Each r In dsPassword.Tables("ACTKEY").Rows
            ' Property names are compared in lower case, so "Matricola" and "MATRICOLA" both
            ' match; if a name repeats, the last row read wins.
            If NTSCStr(r("re_nomprop")).ToLower = "matricola" Then
              strMatricola = NTSCStr(r("re_valprop"))
            ElseIf NTSCStr(r("re_nomprop")).ToLower = "partitaiva" Then
              strPartitaiva = NTSCStr(r("re_valprop"))
            End If
          Next
          For Each r In dsPassword.Tables("ACTKEY15").Rows
            If NTSCStr(r("re_nomprop")).ToLower = "matricola15gradi" Then
              strMatricola15gradi = NTSCStr(r("re_valprop"))
            ElseIf NTSCStr(r("re_nomprop")).ToLower = "chiaveattivazione" Then
              strChiaveAttivazione = NTSCStr(r("re_valprop"))
            End If
          Next

          If String.IsNullOrEmpty(strChiaveAttivazione) = False Then
            strDecodificaChiave = Chiave15gradi.Decodifica(strChiaveAttivazione)

            ' The decoded key must split on '|' into exactly six fields, in the order serial, VAT
            ' number, user count, version, service release, module serial.
            arrDatiChiaveAttivazione = strDecodificaChiave.Split("|"c)
            If arrDatiChiaveAttivazione.Length = 6 Then
              ' Fields 0, 1, 2, 3 and 5 must match exactly. The service release field may equal
              ' the installed release or compare greater as a string; for example, a key with
              ' "SR4" is accepted on "SR3", and one with "SR2" is rejected.
              If arrDatiChiaveAttivazione(0) = strMatricola AndAlso
                arrDatiChiaveAttivazione(1) = strPartitaiva AndAlso
                arrDatiChiaveAttivazione(2) = strUtenti AndAlso
                arrDatiChiaveAttivazione(3) = strBUSNET_VERSION AndAlso
                arrDatiChiaveAttivazione(5) = strMatricola15gradi AndAlso
              (arrDatiChiaveAttivazione(4) = strBUSNET_SERVICERELEASE OrElse arrDatiChiaveAttivazione(4) > strBUSNET_SERVICERELEASE) Then

                blnRet = True
              End If
            End If
          End If
        End If
      End If

    Catch ex As Exception
      GestErr(ex, Me, "")
    Finally
      ' Because this runs in Finally, the message also appears after an exception has already been
      ' reported by GestErr.
      If blnRet = False Then
        oApp.MsgBoxErr("Modulo 15gradi non attivato. Richiedere la chiave di attivazione ed inserirla con il programma 'Dati generali' (menu T-1-1)")
      End If
    End Try

    Return blnRet
  End Function


  ''' <summary>
  ''' Handles only events that IsMyThrowRemoteEvent accepts, and runs the base handling before the
  ''' wine-specific dispatch.
  ''' </summary>
  Public Overrides Sub GestisciEventiEntity(sender As Object, ByRef e As SytaVan.SOLNONEXEventArgs)
    Dim strVettEvento() As String
    Dim i As Integer = 0

    If Not IsMyThrowRemoteEvent() Then Exit Sub

    MyBase.GestisciEventiEntity(sender, e)

    Try
      '15 GRADI
      If e.TipoEvento.Trim.Length < 10 Then Exit Sub

      ' TipoEvento may carry several '|'-separated events, and each is dispatched by its first ten
      ' characters. For example "VERIFICAUM|VISUAVINIF" runs PDB_VerificaUM and then
      ' PDB_VisualizzaVinificazione. A piece shorter than ten characters makes Substring throw,
      ' which ends the loop and is reported through GestErr.
      strVettEvento = e.TipoEvento.Split("|"c)
      For i = 0 To strVettEvento.Length - 1
        Select Case strVettEvento(i).Substring(0, 10)
          Case "VERIFICAUM"
            PDB_VerificaUM()
          Case "VISUAVINIF"
            PDB_VisualizzaVinificazione()

        End Select
      Next


    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try

  End Sub

  Public Overrides Sub tsArti_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs)
    MyBase.tsArti_SelectedPageChanged(sender, e)

    Try

    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try

  End Sub
#End Region

#Region "Gestione Stati"
  ''' <summary>
  ''' Extends the base state change. The wine tab is configured only when the base call succeeds,
  ''' and it is shown only when strCodartStd is not empty; otherwise the tab is hidden.
  ''' </summary>
  Public Overrides Function SetStato1() As Boolean
    Dim blnRet As Boolean

    blnRet = MyBase.SetStato1()

    Try
      If blnRet = True Then
        If oCleArti.strCodartStd <> "" Then
          SolnonexTabPage15Gradi.Visible = True

          GctlSetVisEnab(tlbRecordNuovo, True)
          GctlSetVisEnab(tlbRecordCancella, True)
          GctlSetVisEnab(tlbRecordRipristina, True)

          ' The secondary tables have to be reopened for the current article before they are
          ' rebound, so the grids pick up the new DataTable instances.
          CType(oCleArti, ArticleWineEditor).PDB_ApriTabelleSecondarie()
          PDB_BindingTabelleSecondarie()

          PDB_VerificaUM()

          ' When the editor reports that the telematic key is locked for this article code, the
          ' identification fields and all four secondary grids become read-only.
          If CType(oCleArti, ArticleWineEditor).PDB_BloccaChiaveTelematica(NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_codart"))) Then
            ce15Arti.edAr_hhcodcategoria.Enabled = False
            ce15Arti.edAr_hhattocert.Enabled = False
            ce15Arti.edAr_hhcodclassificazione.Enabled = False
            ce15Arti.edAr_hhcodDOPIGP.Enabled = False

            ce15Arti.edAr_hhcodebacchus.Enabled = False
            ce15Arti.edAr_hhprovenienza.Enabled = False
            ce15Arti.edAr_hhorigineuve.Enabled = False
            ce15Arti.edAr_hhcodzonaviticola.Enabled = False
            ce15Arti.edAr_hhaltrevarieta.Enabled = False
            ce15Arti.edAr_hhcodsottozona.Enabled = False
            ce15Arti.edAr_hhcodvigna.Enabled = False
            ce15Arti.edAr_hhcodcolore.Enabled = False

            ce15Arti.edAr_hhcodbiologico.Enabled = False
            ce15Arti.edAr_hhannata.Enabled = False
            ce15Arti.edAr_hhpercannata.Enabled = False
            ce15Arti.edAr_hhmassavolumica.Enabled = False
            ce15Arti.edAr_hhcodstatofisico.Enabled = False
            ce15Arti.edAr_hhdatacertDOP.Enabled = False
            ce15Arti.edAr_hhnumcertDOP.Enabled = False
            ce15Arti.edAr_hhcodpartita.Enabled = False

            ce15Arti.grPraticheEnologiche.Enabled = False
            ce15Arti.grMenzioniTradizionali.Enabled = False
            ce15Arti.grVarieta.Enabled = False
            ce15Arti.grPaesiProvenienza.Enabled = False

          End If

          ' When lot management (ar_geslotti = "S") is on, the certificate frame is hidden and the
          ' lot-vintage checkbox is enabled; otherwise the reverse applies.
          If NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_geslotti")) = "S" Then
            ce15Arti.fm15GCertificato.Visible = False
            ce15Arti.ckAr_hhannatalotto.Enabled = True
          Else
            ce15Arti.fm15GCertificato.Visible = True
            ce15Arti.ckAr_hhannatalotto.Enabled = False
          End If

          PDB_VisualizzaVinificazione()

          ' This runs last, so in excise-only mode it hides the certificate frame even if the lot
          ' check above made it visible.
          If oClfArti.PDB_SoloAccise = True Then
            ce15Arti.fm15GAltro.Visible = False
            ce15Arti.fm15GCaratteristiche.Visible = False
            ce15Arti.fm15GCertificato.Visible = False
            ce15Arti.fm15GClassificazione.Visible = False
            ce15Arti.fm15GIdTelematico.Visible = False
            ce15Arti.fm15GMenzioniTradizionali.Visible = False
            ce15Arti.fm15GPaesiProvenienza.Visible = False
            ce15Arti.fm15GPraticheEnologiche.Visible = False
            ce15Arti.fm15GProvenienza.Visible = False
            ce15Arti.fm15GVarieta.Visible = False
          End If

        Else
          SolnonexTabPage15Gradi.Visible = False
        End If
      End If

    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try

    Return blnRet
  End Function

  ''' <summary>
  ''' Shows the vinification fields and their labels only for the exact category codes listed. For
  ''' example "01" or "200" shows them, while "1" or " 01" hides them.
  ''' </summary>
  Public Overridable Sub PDB_VisualizzaVinificazione()
    Dim strCodcategoria As String

    strCodcategoria = NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_hhcodcategoria"))

    'se la categoria è 01, 02, 03 o 200 visualizzo i dati di vinificazione
    If strCodcategoria = "01" OrElse strCodcategoria = "02" OrElse strCodcategoria = "03" OrElse strCodcategoria = "200" Then
      ce15Arti.edAr_hhpercsupdoc.Visible = True
      ce15Arti.edAr_hhartsupero.Visible = True
      ce15Arti.lbXx_hhartsupero.Visible = True
      ce15Arti.lbAr_hhpercsupdoc.Visible = True
      ce15Arti.lbAr_hhartsupero.Visible = True
      ce15Arti.cbAr_hhgruppouva.Visible = True

      ce15Arti.edAr_hhtipovinificazione.Visible = True
      ce15Arti.lbAr_hhtipovinificazione.Visible = True
      ce15Arti.lbAr_hhgruppouva.Visible = True

      ce15Arti.edAr_hhgradomin.Visible = True
      ce15Arti.edAr_hhresa.Visible = True
      ce15Arti.lbAr_hhgradomin.Visible = True
      ce15Arti.lbAr_hhresa.Visible = True

    Else
      ce15Arti.edAr_hhpercsupdoc.Visible = False
      ce15Arti.edAr_hhartsupero.Visible = False
      ce15Arti.lbXx_hhartsupero.Visible = False
      ce15Arti.lbAr_hhpercsupdoc.Visible = False
      ce15Arti.lbAr_hhartsupero.Visible = False
      ce15Arti.cbAr_hhgruppouva.Visible = False


      ce15Arti.edAr_hhtipovinificazione.Visible = False
      ce15Arti.lbAr_hhtipovinificazione.Visible = False
      ce15Arti.lbAr_hhgruppouva.Visible = False

      ce15Arti.edAr_hhgradomin.Visible = False
      ce15Arti.edAr_hhresa.Visible = False
      ce15Arti.lbAr_hhgradomin.Visible = False
      ce15Arti.lbAr_hhresa.Visible = False

    End If

  End Sub

  ''' <summary>
  ''' Writes a hint to lbVerificaUM about where the category's required unit (xx_hhunmiscate)
  ''' appears among the article's units. The label is cleared first, so an empty category leaves it
  ''' blank.
  ''' </summary>
  Public Overridable Sub PDB_VerificaUM()
    Dim strCodcategoria As String
    Dim strUnmisprinc As String
    Dim strUnmissec As String
    Dim strUnmisconf As String

    ce15Arti.lbVerificaUM.Text = ""

    strCodcategoria = NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("xx_hhunmiscate")).ToUpper
    strUnmisprinc = NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_unmis")).ToUpper
    ' The article units are normalised so that "LT" and "GR" match a category unit of "L" or "G";
    ' the category value is only upper-cased, not shortened.
    If strUnmisprinc = "LT" Then strUnmisprinc = "L"
    If strUnmisprinc = "GR" Then strUnmisprinc = "G"

    strUnmissec = NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_unmis2")).ToUpper
    If strUnmissec = "LT" Then strUnmissec = "L"
    If strUnmissec = "GR" Then strUnmissec = "G"

    strUnmisconf = NTSCStr(DirectCast(dcArti.Current, DataRowView).Row("ar_confez2")).ToUpper
    If strUnmisconf = "LT" Then strUnmisconf = "L"
    If strUnmisconf = "GR" Then strUnmisconf = "G"

    ' The Case order decides which message wins. If the category unit is "L" and both the main and
    ' package units are "L", only the main-unit message is shown, and the package unit is checked
    ' before the secondary unit.
    Select Case strCodcategoria
      Case ""

      Case strUnmisprinc
        ce15Arti.lbVerificaUM.Text = $"La categoria scelta prevede l'unità di misura {strCodcategoria} presente sull'articolo come UM principale."

      Case strUnmisconf
        ce15Arti.lbVerificaUM.Text = $"La categoria scelta prevede l'unità di misura {strCodcategoria} presente sull'articolo come UM confezione con moltiplicatore {NTSCDec(DirectCast(dcArti.Current, DataRowView).Row("ar_qtacon2")).ToString("N3")}"

      Case strUnmissec
        ce15Arti.lbVerificaUM.Text = $"La categoria scelta prevede l'unità di misura {strCodcategoria} presente sull'articolo come UM secondaria con divisore {NTSCDec(DirectCast(dcArti.Current, DataRowView).Row("ar_conver")).ToString("N3")}"

      Case Else

        ce15Arti.lbVerificaUM.Text = $"La categoria scelta prevede l'unità di misura {strCodcategoria}: una delle UM dell'articolo (principale, secondaria o confezione) deve corrispondere."

    End Select

  End Sub

  ''' <summary>
  ''' The base action runs first; a new row is then added only to the secondary grid that currently
  ''' has focus, and nothing extra happens when none of the four grids is focused.
  ''' </summary>
  Public Overrides Sub tlbRecordNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    MyBase.tlbRecordNuovo_ItemClick(sender, e)

    Try
      If ce15Arti.grPraticheEnologiche.Focused Then
        ce15Arti.grvPraticheEnologiche.SOLNONEXNuovo("")
      ElseIf ce15Arti.grMenzioniTradizionali.Focused Then
        ce15Arti.grvMenzioniTradizionali.SOLNONEXNuovo("")
      ElseIf ce15Arti.grVarieta.Focused Then
        ce15Arti.grvVarieta.SOLNONEXNuovo("")
      ElseIf ce15Arti.grPaesiProvenienza.Focused Then
        ce15Arti.grvPaesiProvenienza.SOLNONEXNuovo("")
      End If

    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try
  End Sub

  Public Overrides Sub tlbRecordCancella_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    MyBase.tlbRecordCancella_ItemClick(sender, e)

    Try
      If ce15Arti.grPraticheEnologiche.Focused Then
        ' Stops when the focused grid has no current row, or when the delete does not complete.
        ' Otherwise the grid is scrolled back to the left edge and the code column gets the focus.
        If ce15Arti.grvPraticheEnologiche.SOLNONEXGetCurrentDataRow Is Nothing OrElse ce15Arti.grvPraticheEnologiche.SOLNONEXDeleteRigaCorrente(dcPraticheEnologiche, False, Nothing) = False Then Exit Sub
        ce15Arti.grvPraticheEnologiche.LeftCoord = 0
        ce15Arti.grvPraticheEnologiche.FocusedColumn = ce15Arti.pe_codhhpe

      ElseIf ce15Arti.grMenzioniTradizionali.Focused Then
        If ce15Arti.grvMenzioniTradizionali.SOLNONEXGetCurrentDataRow Is Nothing OrElse ce15Arti.grvMenzioniTradizionali.SOLNONEXDeleteRigaCorrente(dcMenzioniTradizionali, False, Nothing) = False Then Exit Sub
        ce15Arti.grvMenzioniTradizionali.LeftCoord = 0
        ce15Arti.grvMenzioniTradizionali.FocusedColumn = ce15Arti.mt_codhhmt

      ElseIf ce15Arti.grVarieta.Focused Then
        If ce15Arti.grvVarieta.SOLNONEXGetCurrentDataRow Is Nothing OrElse ce15Arti.grvVarieta.SOLNONEXDeleteRigaCorrente(dcVarieta, False, Nothing) = False Then Exit Sub
        ce15Arti.grvVarieta.LeftCoord = 0
        ce15Arti.grvVarieta.FocusedColumn = ce15Arti.vr_codhhvr

      ElseIf ce15Arti.grPaesiProvenienza.Focused Then
        If ce15Arti.grvPaesiProvenienza.SOLNONEXGetCurrentDataRow Is Nothing OrElse ce15Arti.grvPaesiProvenienza.SOLNONEXDeleteRigaCorrente(dcPaesiProvenienza, False, Nothing) = False Then Exit Sub
        ce15Arti.grvPaesiProvenienza.LeftCoord = 0
        ce15Arti.grvPaesiProvenienza.FocusedColumn = ce15Arti.pp_codhhpp

      End If

    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try
  End Sub

  ''' <summary>
  ''' Works on the focused secondary grid. The Before step can cancel the restore, the editor then
  ''' restores the row at the BindingSource's position under its current filter, and the After step
  ''' refreshes the grid.
  ''' </summary>
  Public Overrides Sub tlbRecordRipristina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    MyBase.tlbRecordRipristina_ItemClick(sender, e)

    Try
      If ce15Arti.grPraticheEnologiche.Focused Then
        If ce15Arti.grvPraticheEnologiche.SOLNONEXRipristinaRigaCorrenteBefore(dcPraticheEnologiche, True) = False Then Exit Sub
        CType(oCleArti, ArticleWineEditor).PDB_PraticheEnologicheRipristina(dcPraticheEnologiche.Position, dcPraticheEnologiche.Filter)
        ce15Arti.grvPraticheEnologiche.SOLNONEXRipristinaRigaCorrenteAfter()
      ElseIf ce15Arti.grMenzioniTradizionali.Focused Then
        If ce15Arti.grvMenzioniTradizionali.SOLNONEXRipristinaRigaCorrenteBefore(dcMenzioniTradizionali, True) = False Then Exit Sub
        CType(oCleArti, ArticleWineEditor).PDB_MenzioniTradizionaliRipristina(dcMenzioniTradizionali.Position, dcMenzioniTradizionali.Filter)
        ce15Arti.grvMenzioniTradizionali.SOLNONEXRipristinaRigaCorrenteAfter()
      ElseIf ce15Arti.grVarieta.Focused Then
        If ce15Arti.grvVarieta.SOLNONEXRipristinaRigaCorrenteBefore(dcVarieta, True) = False Then Exit Sub
        CType(oCleArti, ArticleWineEditor).PDB_VarietaRipristina(dcVarieta.Position, dcVarieta.Filter)
        ce15Arti.grvVarieta.SOLNONEXRipristinaRigaCorrenteAfter()
      ElseIf ce15Arti.grPaesiProvenienza.Focused Then
        If ce15Arti.grvPaesiProvenienza.SOLNONEXRipristinaRigaCorrenteBefore(dcPaesiProvenienza, True) = False Then Exit Sub
        CType(oCleArti, ArticleWineEditor).PDB_PaesiProvenienzaRipristina(dcPaesiProvenienza.Position, dcPaesiProvenienza.Filter)
        ce15Arti.grvPaesiProvenienza.SOLNONEXRipristinaRigaCorrenteAfter()
      End If
    Catch ex As Exception
      GestErr(ex, Me, "")
    End Try
  End Sub
#End Region

End Class
