Partial Class SOLNONEX15ARTI
    Inherits SOLNONEXUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SOLNONEX15ARTI))
        Me.SolnonexFLP15GA = New SytaVan.SOLNONEXFlowLayoutPanel()
        Me.fm15GClassificazione = New SytaVan.SOLNONEXGroupBox()
        Me.edAr_hhcodDOPIGP = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhcodclassificazione = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhattocert = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhcodcategoria = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhcodDOPIGP = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodDOPIGP = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhcodclassificazione = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodclassificazione = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhattocert = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhattocert = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhcodcategoria = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodcategoria = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcodvigna = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhcodsottozona = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhcodvigna = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodvigna = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhcodsottozona = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodsottozona = New SytaVan.SOLNONEXLabel()
        Me.fm15GProvenienza = New SytaVan.SOLNONEXGroupBox()
        Me.lbXx_hhcodebacchus = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhprovenienza = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhprovenienza = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhprovenienza = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcodzonaviticola = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhcodzonaviticola = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodzonaviticola = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhorigineuve = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhorigineuve = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcodebacchus = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhcodebacchus = New SytaVan.SOLNONEXLabel()
        Me.fm15GCaratteristiche = New SytaVan.SOLNONEXGroupBox()
        Me.ckAr_hhannatalotto = New SytaVan.SOLNONEXCheckBox()
        Me.edAr_hhcodpartita = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhcodpartita = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhaltrevarieta = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhaltrevarieta = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhpercannata = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcodcolore = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhcodcolore = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodcolore = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcodstatofisico = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhcodtenorezucchero = New SytaVan.SOLNONEXTextBoxStr()
        Me.edAr_hhcodbiologico = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhcodstatofisico = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodstatofisico = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhcodtenorezucchero = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodtenorezucchero = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhcodbiologico = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodbiologico = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhannata = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhannata = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhpercannata = New SytaVan.SOLNONEXTextBoxNum()
        Me.fm15GCertificato = New SytaVan.SOLNONEXGroupBox()
        Me.edAr_hhdatacertDOP = New SytaVan.SOLNONEXTextBoxData()
        Me.lbAr_hhdatacertDOP = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhnumcertDOP = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhNumcertDOP = New SytaVan.SOLNONEXLabel()
        Me.fm15GGradi = New SytaVan.SOLNONEXGroupBox()
        Me.lbAr_hhgradacid = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhgradalc = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhgginvecchiam = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhgginvecchiam = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhgradacid = New SytaVan.SOLNONEXTextBoxNum()
        Me.edAr_hhpercIGP = New SytaVan.SOLNONEXTextBoxNum()
        Me.edAr_hhgradalctot = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhpercIGP = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhgradalctot = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhgradalc = New SytaVan.SOLNONEXTextBoxNum()
        Me.edAr_hhgradalcpot = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhgradalcpot = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhmassavolumica = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhmassavolumica = New SytaVan.SOLNONEXLabel()
        Me.fm15GAccisa = New SytaVan.SOLNONEXGroupBox()
        Me.lbAr_hhcadd = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcadd = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhtaric = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhtaric = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbNC = New SytaVan.SOLNONEXLabel()
        Me.lbXx_hhNC = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcpa = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhcpa = New SytaVan.SOLNONEXTextBoxStr()
        Me.fm15GIdTelematico = New SytaVan.SOLNONEXGroupBox()
        Me.lbVerificaUM = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhidtelematico = New SytaVan.SOLNONEXTextBoxStr()
        Me.fm15GPraticheEnologiche = New SytaVan.SOLNONEXGroupBox()
        Me.grPraticheEnologiche = New SytaVan.SOLNONEXGrid()
        Me.grvPraticheEnologiche = New SytaVan.SOLNONEXGridView()
        Me.pe_codart = New SytaVan.SOLNONEXGridColumn()
        Me.pe_codhhpe = New SytaVan.SOLNONEXGridColumn()
        Me.xx_deshhpe = New SytaVan.SOLNONEXGridColumn()
        Me.edAr_hhtrattamento = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhtrattamento = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhtrattamento = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhmetodoPE = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhmetodoPE = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhmetodoPE = New SytaVan.SOLNONEXLabel()
        Me.fm15GMenzioniTradizionali = New SytaVan.SOLNONEXGroupBox()
        Me.grMenzioniTradizionali = New SytaVan.SOLNONEXGrid()
        Me.grvMenzioniTradizionali = New SytaVan.SOLNONEXGridView()
        Me.mt_codart = New SytaVan.SOLNONEXGridColumn()
        Me.mt_codhhmt = New SytaVan.SOLNONEXGridColumn()
        Me.xx_deshhmt = New SytaVan.SOLNONEXGridColumn()
        Me.fm15GVarieta = New SytaVan.SOLNONEXGroupBox()
        Me.grVarieta = New SytaVan.SOLNONEXGrid()
        Me.grvVarieta = New SytaVan.SOLNONEXGridView()
        Me.vr_codart = New SytaVan.SOLNONEXGridColumn()
        Me.vr_codhhvr = New SytaVan.SOLNONEXGridColumn()
        Me.xx_deshhvr = New SytaVan.SOLNONEXGridColumn()
        Me.vr_percentuale = New SytaVan.SOLNONEXGridColumn()
        Me.fm15GPaesiProvenienza = New SytaVan.SOLNONEXGroupBox()
        Me.grPaesiProvenienza = New SytaVan.SOLNONEXGrid()
        Me.grvPaesiProvenienza = New SytaVan.SOLNONEXGridView()
        Me.pp_codart = New SytaVan.SOLNONEXGridColumn()
        Me.pp_codhhpp = New SytaVan.SOLNONEXGridColumn()
        Me.fm15GAltro = New SytaVan.SOLNONEXGroupBox()
        Me.edAr_hhpercsupdoc = New SytaVan.SOLNONEXTextBoxNum()
        Me.edAr_hhartsupero = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbXx_hhartsupero = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhpercsupdoc = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhartsupero = New SytaVan.SOLNONEXLabel()
        Me.cbAr_hhgruppouva = New SytaVan.SOLNONEXComboBox()
        Me.edAr_hhtipovinificazione = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhtipovinificazione = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhgruppouva = New SytaVan.SOLNONEXLabel()
        Me.edAr_hhgradomin = New SytaVan.SOLNONEXTextBoxNum()
        Me.edAr_hhresa = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbAr_hhgradomin = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhresa = New SytaVan.SOLNONEXLabel()
        Me.ckAr_hhvuoto = New SytaVan.SOLNONEXCheckBox()
        Me.edAr_hhcodconf = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhcodconf = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhvalorizz = New SytaVan.SOLNONEXLabel()
        Me.cbAr_hhvalorizz = New SytaVan.SOLNONEXComboBox()
        Me.edAr_hhcodcont = New SytaVan.SOLNONEXTextBoxNum()
        Me.lbXx_hhcodcont = New SytaVan.SOLNONEXLabel()
        Me.lbAr_hhcodcont = New SytaVan.SOLNONEXLabel()
        Me.SolnonexPn15GA = New SytaVan.SOLNONEXPanel()
        Me.edAr_hhcoddbvuotiforn = New SytaVan.SOLNONEXTextBoxStr()
        Me.lbAr_hhcoddbvuotiforn = New SytaVan.SOLNONEXLabel()
        Me.SolnonexFLP15GA.SuspendLayout()
        CType(Me.fm15GClassificazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GClassificazione.SuspendLayout()
        CType(Me.edAr_hhcodDOPIGP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodclassificazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhattocert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodcategoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodvigna.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodsottozona.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GProvenienza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GProvenienza.SuspendLayout()
        CType(Me.edAr_hhprovenienza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodzonaviticola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhorigineuve.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodebacchus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GCaratteristiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GCaratteristiche.SuspendLayout()
        CType(Me.ckAr_hhannatalotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodpartita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhaltrevarieta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodcolore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodstatofisico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodtenorezucchero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodbiologico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhannata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhpercannata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GCertificato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GCertificato.SuspendLayout()
        CType(Me.edAr_hhdatacertDOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhnumcertDOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GGradi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GGradi.SuspendLayout()
        CType(Me.edAr_hhgginvecchiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhgradacid.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhpercIGP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhgradalctot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhgradalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhgradalcpot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhmassavolumica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GAccisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GAccisa.SuspendLayout()
        CType(Me.edAr_hhcadd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhtaric.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcpa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GIdTelematico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GIdTelematico.SuspendLayout()
        CType(Me.edAr_hhidtelematico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GPraticheEnologiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GPraticheEnologiche.SuspendLayout()
        CType(Me.grPraticheEnologiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPraticheEnologiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhtrattamento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhmetodoPE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GMenzioniTradizionali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GMenzioniTradizionali.SuspendLayout()
        CType(Me.grMenzioniTradizionali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvMenzioniTradizionali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GVarieta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GVarieta.SuspendLayout()
        CType(Me.grVarieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvVarieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GPaesiProvenienza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GPaesiProvenienza.SuspendLayout()
        CType(Me.grPaesiProvenienza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPaesiProvenienza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fm15GAltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fm15GAltro.SuspendLayout()
        CType(Me.edAr_hhpercsupdoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhartsupero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAr_hhgruppouva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhtipovinificazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhgradomin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhresa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAr_hhvuoto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodconf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAr_hhvalorizz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAr_hhcodcont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SolnonexPn15GA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolnonexPn15GA.SuspendLayout()
        CType(Me.edAr_hhcoddbvuotiforn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SolnonexFLP15GA
        '
        Me.SolnonexFLP15GA.AllowDrop = True
        Me.SolnonexFLP15GA.AutoScroll = True
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GClassificazione)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GProvenienza)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GCaratteristiche)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GCertificato)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GGradi)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GAccisa)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GIdTelematico)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GPraticheEnologiche)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GMenzioniTradizionali)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GVarieta)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GPaesiProvenienza)
        Me.SolnonexFLP15GA.Controls.Add(Me.fm15GAltro)
        Me.SolnonexFLP15GA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SolnonexFLP15GA.Location = New System.Drawing.Point(0, 0)
        Me.SolnonexFLP15GA.Name = "SolnonexFLP15GA"
        Me.SolnonexFLP15GA.Size = New System.Drawing.Size(1020, 548)
        Me.SolnonexFLP15GA.TabIndex = 1
        '
        'fm15GClassificazione
        '
        Me.fm15GClassificazione.AllowDrop = True
        Me.fm15GClassificazione.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GClassificazione.Appearance.Options.UseBackColor = True
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhcodDOPIGP)
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhcodclassificazione)
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhattocert)
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhcodcategoria)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhcodDOPIGP)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhcodDOPIGP)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhcodclassificazione)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhcodclassificazione)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhattocert)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhattocert)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhcodcategoria)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhcodcategoria)
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhcodvigna)
        Me.fm15GClassificazione.Controls.Add(Me.edAr_hhcodsottozona)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhcodvigna)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhcodvigna)
        Me.fm15GClassificazione.Controls.Add(Me.lbXx_hhcodsottozona)
        Me.fm15GClassificazione.Controls.Add(Me.lbAr_hhcodsottozona)
        Me.fm15GClassificazione.Location = New System.Drawing.Point(4, 4)
        Me.fm15GClassificazione.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GClassificazione.Name = "fm15GClassificazione"
        Me.fm15GClassificazione.Size = New System.Drawing.Size(456, 248)
        Me.fm15GClassificazione.Text = "CLASSIFICAZIONE"
        Me.fm15GClassificazione.Tile = True
        Me.fm15GClassificazione.TileIndex = 0
        '
        'edAr_hhcodDOPIGP
        '
        Me.edAr_hhcodDOPIGP.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodDOPIGP.Location = New System.Drawing.Point(80, 72)
        Me.edAr_hhcodDOPIGP.Name = "edAr_hhcodDOPIGP"
        Me.edAr_hhcodDOPIGP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodDOPIGP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodDOPIGP.Properties.AutoHeight = False
        Me.edAr_hhcodDOPIGP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodDOPIGP.Properties.MaxLength = 65536
        Me.edAr_hhcodDOPIGP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodDOPIGP.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhcodclassificazione
        '
        Me.edAr_hhcodclassificazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodclassificazione.Location = New System.Drawing.Point(80, 96)
        Me.edAr_hhcodclassificazione.Name = "edAr_hhcodclassificazione"
        Me.edAr_hhcodclassificazione.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodclassificazione.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodclassificazione.Properties.AutoHeight = False
        Me.edAr_hhcodclassificazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodclassificazione.Properties.MaxLength = 65536
        Me.edAr_hhcodclassificazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodclassificazione.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhattocert
        '
        Me.edAr_hhattocert.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhattocert.Location = New System.Drawing.Point(80, 48)
        Me.edAr_hhattocert.Name = "edAr_hhattocert"
        Me.edAr_hhattocert.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhattocert.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhattocert.Properties.AutoHeight = False
        Me.edAr_hhattocert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhattocert.Properties.MaxLength = 65536
        Me.edAr_hhattocert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhattocert.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhcodcategoria
        '
        Me.edAr_hhcodcategoria.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodcategoria.Location = New System.Drawing.Point(80, 24)
        Me.edAr_hhcodcategoria.Name = "edAr_hhcodcategoria"
        Me.edAr_hhcodcategoria.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodcategoria.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodcategoria.Properties.AutoHeight = False
        Me.edAr_hhcodcategoria.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodcategoria.Properties.MaxLength = 65536
        Me.edAr_hhcodcategoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodcategoria.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhcodDOPIGP
        '
        Me.lbXx_hhcodDOPIGP.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodDOPIGP.Location = New System.Drawing.Point(232, 72)
        Me.lbXx_hhcodDOPIGP.Name = "lbXx_hhcodDOPIGP"
        Me.lbXx_hhcodDOPIGP.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodDOPIGP.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodDOPIGP.UseMnemonic = False
        '
        'lbAr_hhcodDOPIGP
        '
        Me.lbAr_hhcodDOPIGP.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodDOPIGP.Location = New System.Drawing.Point(4, 72)
        Me.lbAr_hhcodDOPIGP.Name = "lbAr_hhcodDOPIGP"
        Me.lbAr_hhcodDOPIGP.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodDOPIGP.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodDOPIGP.Text = "Dop/IGP"
        Me.lbAr_hhcodDOPIGP.UseMnemonic = False
        '
        'lbXx_hhcodclassificazione
        '
        Me.lbXx_hhcodclassificazione.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodclassificazione.Location = New System.Drawing.Point(232, 96)
        Me.lbXx_hhcodclassificazione.Name = "lbXx_hhcodclassificazione"
        Me.lbXx_hhcodclassificazione.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodclassificazione.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodclassificazione.UseMnemonic = False
        '
        'lbAr_hhcodclassificazione
        '
        Me.lbAr_hhcodclassificazione.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodclassificazione.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhcodclassificazione.Name = "lbAr_hhcodclassificazione"
        Me.lbAr_hhcodclassificazione.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodclassificazione.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodclassificazione.Text = "Classificaz."
        Me.lbAr_hhcodclassificazione.UseMnemonic = False
        '
        'lbXx_hhattocert
        '
        Me.lbXx_hhattocert.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhattocert.Location = New System.Drawing.Point(232, 48)
        Me.lbXx_hhattocert.Name = "lbXx_hhattocert"
        Me.lbXx_hhattocert.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhattocert.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhattocert.UseMnemonic = False
        '
        'lbAr_hhattocert
        '
        Me.lbAr_hhattocert.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhattocert.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhattocert.Name = "lbAr_hhattocert"
        Me.lbAr_hhattocert.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhattocert.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhattocert.Text = "Atto/Cert."
        Me.lbAr_hhattocert.UseMnemonic = False
        '
        'lbXx_hhcodcategoria
        '
        Me.lbXx_hhcodcategoria.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodcategoria.Location = New System.Drawing.Point(232, 24)
        Me.lbXx_hhcodcategoria.Name = "lbXx_hhcodcategoria"
        Me.lbXx_hhcodcategoria.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodcategoria.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodcategoria.UseMnemonic = False
        '
        'lbAr_hhcodcategoria
        '
        Me.lbAr_hhcodcategoria.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodcategoria.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhcodcategoria.Name = "lbAr_hhcodcategoria"
        Me.lbAr_hhcodcategoria.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodcategoria.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodcategoria.Text = "Categoria"
        Me.lbAr_hhcodcategoria.UseMnemonic = False
        '
        'edAr_hhcodvigna
        '
        Me.edAr_hhcodvigna.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodvigna.Location = New System.Drawing.Point(80, 144)
        Me.edAr_hhcodvigna.Name = "edAr_hhcodvigna"
        Me.edAr_hhcodvigna.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodvigna.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodvigna.Properties.AutoHeight = False
        Me.edAr_hhcodvigna.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodvigna.Properties.MaxLength = 65536
        Me.edAr_hhcodvigna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodvigna.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhcodsottozona
        '
        Me.edAr_hhcodsottozona.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodsottozona.Location = New System.Drawing.Point(80, 120)
        Me.edAr_hhcodsottozona.Name = "edAr_hhcodsottozona"
        Me.edAr_hhcodsottozona.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodsottozona.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodsottozona.Properties.AutoHeight = False
        Me.edAr_hhcodsottozona.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodsottozona.Properties.MaxLength = 65536
        Me.edAr_hhcodsottozona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodsottozona.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhcodvigna
        '
        Me.lbXx_hhcodvigna.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodvigna.Location = New System.Drawing.Point(232, 144)
        Me.lbXx_hhcodvigna.Name = "lbXx_hhcodvigna"
        Me.lbXx_hhcodvigna.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodvigna.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodvigna.UseMnemonic = False
        '
        'lbAr_hhcodvigna
        '
        Me.lbAr_hhcodvigna.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodvigna.Location = New System.Drawing.Point(4, 144)
        Me.lbAr_hhcodvigna.Name = "lbAr_hhcodvigna"
        Me.lbAr_hhcodvigna.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodvigna.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodvigna.Text = "Vigna"
        Me.lbAr_hhcodvigna.UseMnemonic = False
        '
        'lbXx_hhcodsottozona
        '
        Me.lbXx_hhcodsottozona.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodsottozona.Location = New System.Drawing.Point(232, 120)
        Me.lbXx_hhcodsottozona.Name = "lbXx_hhcodsottozona"
        Me.lbXx_hhcodsottozona.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodsottozona.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodsottozona.UseMnemonic = False
        '
        'lbAr_hhcodsottozona
        '
        Me.lbAr_hhcodsottozona.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodsottozona.Location = New System.Drawing.Point(4, 120)
        Me.lbAr_hhcodsottozona.Name = "lbAr_hhcodsottozona"
        Me.lbAr_hhcodsottozona.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodsottozona.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodsottozona.Text = "Sotto Zona"
        Me.lbAr_hhcodsottozona.UseMnemonic = False
        '
        'fm15GProvenienza
        '
        Me.fm15GProvenienza.AllowDrop = True
        Me.fm15GProvenienza.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GProvenienza.Appearance.Options.UseBackColor = True
        Me.fm15GProvenienza.Controls.Add(Me.lbXx_hhcodebacchus)
        Me.fm15GProvenienza.Controls.Add(Me.edAr_hhprovenienza)
        Me.fm15GProvenienza.Controls.Add(Me.lbXx_hhprovenienza)
        Me.fm15GProvenienza.Controls.Add(Me.lbAr_hhprovenienza)
        Me.fm15GProvenienza.Controls.Add(Me.edAr_hhcodzonaviticola)
        Me.fm15GProvenienza.Controls.Add(Me.lbXx_hhcodzonaviticola)
        Me.fm15GProvenienza.Controls.Add(Me.lbAr_hhcodzonaviticola)
        Me.fm15GProvenienza.Controls.Add(Me.edAr_hhorigineuve)
        Me.fm15GProvenienza.Controls.Add(Me.lbAr_hhorigineuve)
        Me.fm15GProvenienza.Controls.Add(Me.edAr_hhcodebacchus)
        Me.fm15GProvenienza.Controls.Add(Me.lbAr_hhcodebacchus)
        Me.fm15GProvenienza.Location = New System.Drawing.Point(468, 4)
        Me.fm15GProvenienza.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GProvenienza.Name = "fm15GProvenienza"
        Me.fm15GProvenienza.Size = New System.Drawing.Size(456, 248)
        Me.fm15GProvenienza.Text = "PROVENIENZA"
        Me.fm15GProvenienza.Tile = True
        Me.fm15GProvenienza.TileIndex = 1
        '
        'lbXx_hhcodebacchus
        '
        Me.lbXx_hhcodebacchus.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodebacchus.Location = New System.Drawing.Point(232, 72)
        Me.lbXx_hhcodebacchus.Name = "lbXx_hhcodebacchus"
        Me.lbXx_hhcodebacchus.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodebacchus.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodebacchus.UseMnemonic = False
        '
        'edAr_hhprovenienza
        '
        Me.edAr_hhprovenienza.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhprovenienza.Location = New System.Drawing.Point(80, 24)
        Me.edAr_hhprovenienza.Name = "edAr_hhprovenienza"
        Me.edAr_hhprovenienza.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhprovenienza.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhprovenienza.Properties.AutoHeight = False
        Me.edAr_hhprovenienza.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhprovenienza.Properties.MaxLength = 65536
        Me.edAr_hhprovenienza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhprovenienza.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhprovenienza
        '
        Me.lbXx_hhprovenienza.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhprovenienza.Location = New System.Drawing.Point(232, 24)
        Me.lbXx_hhprovenienza.Name = "lbXx_hhprovenienza"
        Me.lbXx_hhprovenienza.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhprovenienza.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhprovenienza.UseMnemonic = False
        '
        'lbAr_hhprovenienza
        '
        Me.lbAr_hhprovenienza.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhprovenienza.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhprovenienza.Name = "lbAr_hhprovenienza"
        Me.lbAr_hhprovenienza.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhprovenienza.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhprovenienza.Text = "Provenienza"
        Me.lbAr_hhprovenienza.UseMnemonic = False
        '
        'edAr_hhcodzonaviticola
        '
        Me.edAr_hhcodzonaviticola.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodzonaviticola.Location = New System.Drawing.Point(80, 48)
        Me.edAr_hhcodzonaviticola.Name = "edAr_hhcodzonaviticola"
        Me.edAr_hhcodzonaviticola.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodzonaviticola.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodzonaviticola.Properties.AutoHeight = False
        Me.edAr_hhcodzonaviticola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodzonaviticola.Properties.MaxLength = 65536
        Me.edAr_hhcodzonaviticola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodzonaviticola.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhcodzonaviticola
        '
        Me.lbXx_hhcodzonaviticola.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodzonaviticola.Location = New System.Drawing.Point(232, 48)
        Me.lbXx_hhcodzonaviticola.Name = "lbXx_hhcodzonaviticola"
        Me.lbXx_hhcodzonaviticola.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodzonaviticola.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodzonaviticola.UseMnemonic = False
        '
        'lbAr_hhcodzonaviticola
        '
        Me.lbAr_hhcodzonaviticola.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodzonaviticola.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhcodzonaviticola.Name = "lbAr_hhcodzonaviticola"
        Me.lbAr_hhcodzonaviticola.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodzonaviticola.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodzonaviticola.Text = "Zona viticola"
        Me.lbAr_hhcodzonaviticola.UseMnemonic = False
        '
        'edAr_hhorigineuve
        '
        Me.edAr_hhorigineuve.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhorigineuve.Location = New System.Drawing.Point(80, 96)
        Me.edAr_hhorigineuve.Name = "edAr_hhorigineuve"
        Me.edAr_hhorigineuve.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhorigineuve.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhorigineuve.Properties.AutoHeight = False
        Me.edAr_hhorigineuve.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhorigineuve.Properties.MaxLength = 65536
        Me.edAr_hhorigineuve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhorigineuve.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhorigineuve
        '
        Me.lbAr_hhorigineuve.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhorigineuve.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhorigineuve.Name = "lbAr_hhorigineuve"
        Me.lbAr_hhorigineuve.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhorigineuve.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhorigineuve.Text = "Origine Uve"
        Me.lbAr_hhorigineuve.UseMnemonic = False
        '
        'edAr_hhcodebacchus
        '
        Me.edAr_hhcodebacchus.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodebacchus.Location = New System.Drawing.Point(80, 72)
        Me.edAr_hhcodebacchus.Name = "edAr_hhcodebacchus"
        Me.edAr_hhcodebacchus.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodebacchus.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodebacchus.Properties.AutoHeight = False
        Me.edAr_hhcodebacchus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodebacchus.Properties.MaxLength = 65536
        Me.edAr_hhcodebacchus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodebacchus.Size = New System.Drawing.Size(144, 20)
        '
        'lbAr_hhcodebacchus
        '
        Me.lbAr_hhcodebacchus.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodebacchus.Location = New System.Drawing.Point(4, 72)
        Me.lbAr_hhcodebacchus.Name = "lbAr_hhcodebacchus"
        Me.lbAr_hhcodebacchus.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodebacchus.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodebacchus.Text = "E-Bacchus"
        Me.lbAr_hhcodebacchus.UseMnemonic = False
        '
        'fm15GCaratteristiche
        '
        Me.fm15GCaratteristiche.AllowDrop = True
        Me.fm15GCaratteristiche.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GCaratteristiche.Appearance.Options.UseBackColor = True
        Me.fm15GCaratteristiche.Controls.Add(Me.ckAr_hhannatalotto)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhcodpartita)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhcodpartita)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhaltrevarieta)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhaltrevarieta)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhpercannata)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhcodcolore)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbXx_hhcodcolore)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhcodcolore)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhcodstatofisico)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhcodtenorezucchero)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhcodbiologico)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbXx_hhcodstatofisico)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhcodstatofisico)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbXx_hhcodtenorezucchero)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhcodtenorezucchero)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbXx_hhcodbiologico)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhcodbiologico)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhannata)
        Me.fm15GCaratteristiche.Controls.Add(Me.lbAr_hhannata)
        Me.fm15GCaratteristiche.Controls.Add(Me.edAr_hhpercannata)
        Me.fm15GCaratteristiche.Location = New System.Drawing.Point(4, 260)
        Me.fm15GCaratteristiche.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GCaratteristiche.Name = "fm15GCaratteristiche"
        Me.fm15GCaratteristiche.Size = New System.Drawing.Size(456, 248)
        Me.fm15GCaratteristiche.Text = "CARATTERISTICHE"
        Me.fm15GCaratteristiche.Tile = True
        Me.fm15GCaratteristiche.TileIndex = 2
        '
        'ckAr_hhannatalotto
        '
        Me.ckAr_hhannatalotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAr_hhannatalotto.Location = New System.Drawing.Point(4, 72)
        Me.ckAr_hhannatalotto.Name = "ckAr_hhannatalotto"
        Me.ckAr_hhannatalotto.SOLNONEXBordeStyle = SytaVan.SOLNONEXCheckBox.SOLNONEXBorderStyle.LabelBorder
        Me.ckAr_hhannatalotto.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAr_hhannatalotto.Properties.Appearance.Options.UseBackColor = True
        Me.ckAr_hhannatalotto.Properties.AutoHeight = False
        Me.ckAr_hhannatalotto.Properties.Caption = "Annata su lotto"
        Me.ckAr_hhannatalotto.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.ckAr_hhannatalotto.Properties.PictureChecked = CType(resources.GetObject("ckAr_hhannatalotto.Properties.PictureChecked"), System.Drawing.Image)
        Me.ckAr_hhannatalotto.Properties.PictureUnchecked = CType(resources.GetObject("ckAr_hhannatalotto.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.ckAr_hhannatalotto.Size = New System.Drawing.Size(156, 20)
        '
        'edAr_hhcodpartita
        '
        Me.edAr_hhcodpartita.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodpartita.Location = New System.Drawing.Point(80, 192)
        Me.edAr_hhcodpartita.Name = "edAr_hhcodpartita"
        Me.edAr_hhcodpartita.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodpartita.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodpartita.Properties.AutoHeight = False
        Me.edAr_hhcodpartita.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodpartita.Properties.MaxLength = 65536
        Me.edAr_hhcodpartita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodpartita.Size = New System.Drawing.Size(372, 20)
        '
        'lbAr_hhcodpartita
        '
        Me.lbAr_hhcodpartita.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodpartita.Location = New System.Drawing.Point(4, 192)
        Me.lbAr_hhcodpartita.Name = "lbAr_hhcodpartita"
        Me.lbAr_hhcodpartita.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodpartita.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodpartita.Text = "Cod. partita"
        Me.lbAr_hhcodpartita.UseMnemonic = False
        '
        'edAr_hhaltrevarieta
        '
        Me.edAr_hhaltrevarieta.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhaltrevarieta.Location = New System.Drawing.Point(80, 168)
        Me.edAr_hhaltrevarieta.Name = "edAr_hhaltrevarieta"
        Me.edAr_hhaltrevarieta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhaltrevarieta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhaltrevarieta.Properties.AutoHeight = False
        Me.edAr_hhaltrevarieta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhaltrevarieta.Properties.MaxLength = 65536
        Me.edAr_hhaltrevarieta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhaltrevarieta.Size = New System.Drawing.Size(372, 20)
        '
        'lbAr_hhaltrevarieta
        '
        Me.lbAr_hhaltrevarieta.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhaltrevarieta.Location = New System.Drawing.Point(4, 168)
        Me.lbAr_hhaltrevarieta.Name = "lbAr_hhaltrevarieta"
        Me.lbAr_hhaltrevarieta.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhaltrevarieta.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhaltrevarieta.Text = "Altre Varietà"
        Me.lbAr_hhaltrevarieta.UseMnemonic = False
        '
        'lbAr_hhpercannata
        '
        Me.lbAr_hhpercannata.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhpercannata.Location = New System.Drawing.Point(232, 96)
        Me.lbAr_hhpercannata.Name = "lbAr_hhpercannata"
        Me.lbAr_hhpercannata.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhpercannata.Size = New System.Drawing.Size(80, 20)
        Me.lbAr_hhpercannata.Text = "Perc. Annata"
        Me.lbAr_hhpercannata.UseMnemonic = False
        '
        'edAr_hhcodcolore
        '
        Me.edAr_hhcodcolore.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodcolore.Location = New System.Drawing.Point(80, 48)
        Me.edAr_hhcodcolore.Name = "edAr_hhcodcolore"
        Me.edAr_hhcodcolore.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodcolore.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodcolore.Properties.AutoHeight = False
        Me.edAr_hhcodcolore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodcolore.Properties.MaxLength = 65536
        Me.edAr_hhcodcolore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodcolore.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhcodcolore
        '
        Me.lbXx_hhcodcolore.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodcolore.Location = New System.Drawing.Point(232, 48)
        Me.lbXx_hhcodcolore.Name = "lbXx_hhcodcolore"
        Me.lbXx_hhcodcolore.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodcolore.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodcolore.UseMnemonic = False
        '
        'lbAr_hhcodcolore
        '
        Me.lbAr_hhcodcolore.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodcolore.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhcodcolore.Name = "lbAr_hhcodcolore"
        Me.lbAr_hhcodcolore.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodcolore.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodcolore.Text = "Colore"
        Me.lbAr_hhcodcolore.UseMnemonic = False
        '
        'edAr_hhcodstatofisico
        '
        Me.edAr_hhcodstatofisico.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodstatofisico.Location = New System.Drawing.Point(80, 24)
        Me.edAr_hhcodstatofisico.Name = "edAr_hhcodstatofisico"
        Me.edAr_hhcodstatofisico.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodstatofisico.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodstatofisico.Properties.AutoHeight = False
        Me.edAr_hhcodstatofisico.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodstatofisico.Properties.MaxLength = 65536
        Me.edAr_hhcodstatofisico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodstatofisico.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhcodtenorezucchero
        '
        Me.edAr_hhcodtenorezucchero.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodtenorezucchero.Location = New System.Drawing.Point(80, 144)
        Me.edAr_hhcodtenorezucchero.Name = "edAr_hhcodtenorezucchero"
        Me.edAr_hhcodtenorezucchero.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodtenorezucchero.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodtenorezucchero.Properties.AutoHeight = False
        Me.edAr_hhcodtenorezucchero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodtenorezucchero.Properties.MaxLength = 65536
        Me.edAr_hhcodtenorezucchero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodtenorezucchero.Size = New System.Drawing.Size(144, 20)
        '
        'edAr_hhcodbiologico
        '
        Me.edAr_hhcodbiologico.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodbiologico.Location = New System.Drawing.Point(80, 120)
        Me.edAr_hhcodbiologico.Name = "edAr_hhcodbiologico"
        Me.edAr_hhcodbiologico.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodbiologico.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodbiologico.Properties.AutoHeight = False
        Me.edAr_hhcodbiologico.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodbiologico.Properties.MaxLength = 65536
        Me.edAr_hhcodbiologico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodbiologico.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhcodstatofisico
        '
        Me.lbXx_hhcodstatofisico.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodstatofisico.Location = New System.Drawing.Point(232, 24)
        Me.lbXx_hhcodstatofisico.Name = "lbXx_hhcodstatofisico"
        Me.lbXx_hhcodstatofisico.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodstatofisico.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodstatofisico.UseMnemonic = False
        '
        'lbAr_hhcodstatofisico
        '
        Me.lbAr_hhcodstatofisico.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodstatofisico.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhcodstatofisico.Name = "lbAr_hhcodstatofisico"
        Me.lbAr_hhcodstatofisico.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodstatofisico.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodstatofisico.Text = "Stato fisico"
        Me.lbAr_hhcodstatofisico.UseMnemonic = False
        '
        'lbXx_hhcodtenorezucchero
        '
        Me.lbXx_hhcodtenorezucchero.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodtenorezucchero.Location = New System.Drawing.Point(232, 144)
        Me.lbXx_hhcodtenorezucchero.Name = "lbXx_hhcodtenorezucchero"
        Me.lbXx_hhcodtenorezucchero.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodtenorezucchero.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodtenorezucchero.UseMnemonic = False
        '
        'lbAr_hhcodtenorezucchero
        '
        Me.lbAr_hhcodtenorezucchero.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodtenorezucchero.Location = New System.Drawing.Point(4, 144)
        Me.lbAr_hhcodtenorezucchero.Name = "lbAr_hhcodtenorezucchero"
        Me.lbAr_hhcodtenorezucchero.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodtenorezucchero.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodtenorezucchero.Text = "Tenore Zuc."
        Me.lbAr_hhcodtenorezucchero.UseMnemonic = False
        '
        'lbXx_hhcodbiologico
        '
        Me.lbXx_hhcodbiologico.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodbiologico.Location = New System.Drawing.Point(232, 120)
        Me.lbXx_hhcodbiologico.Name = "lbXx_hhcodbiologico"
        Me.lbXx_hhcodbiologico.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodbiologico.Size = New System.Drawing.Size(220, 20)
        Me.lbXx_hhcodbiologico.UseMnemonic = False
        '
        'lbAr_hhcodbiologico
        '
        Me.lbAr_hhcodbiologico.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodbiologico.Location = New System.Drawing.Point(4, 120)
        Me.lbAr_hhcodbiologico.Name = "lbAr_hhcodbiologico"
        Me.lbAr_hhcodbiologico.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodbiologico.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhcodbiologico.Text = "Biologico"
        Me.lbAr_hhcodbiologico.UseMnemonic = False
        '
        'edAr_hhannata
        '
        Me.edAr_hhannata.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhannata.Location = New System.Drawing.Point(80, 96)
        Me.edAr_hhannata.Name = "edAr_hhannata"
        Me.edAr_hhannata.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhannata.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhannata.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhannata.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhannata.Properties.AutoHeight = False
        Me.edAr_hhannata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhannata.Properties.MaxLength = 65536
        Me.edAr_hhannata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhannata.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhannata
        '
        Me.lbAr_hhannata.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhannata.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhannata.Name = "lbAr_hhannata"
        Me.lbAr_hhannata.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhannata.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhannata.Text = "Annata"
        Me.lbAr_hhannata.UseMnemonic = False
        '
        'edAr_hhpercannata
        '
        Me.edAr_hhpercannata.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhpercannata.Location = New System.Drawing.Point(348, 96)
        Me.edAr_hhpercannata.Name = "edAr_hhpercannata"
        Me.edAr_hhpercannata.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhpercannata.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhpercannata.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhpercannata.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhpercannata.Properties.AutoHeight = False
        Me.edAr_hhpercannata.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhpercannata.Properties.MaxLength = 65536
        Me.edAr_hhpercannata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhpercannata.Size = New System.Drawing.Size(80, 20)
        '
        'fm15GCertificato
        '
        Me.fm15GCertificato.AllowDrop = True
        Me.fm15GCertificato.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GCertificato.Appearance.Options.UseBackColor = True
        Me.fm15GCertificato.Controls.Add(Me.edAr_hhdatacertDOP)
        Me.fm15GCertificato.Controls.Add(Me.lbAr_hhdatacertDOP)
        Me.fm15GCertificato.Controls.Add(Me.edAr_hhnumcertDOP)
        Me.fm15GCertificato.Controls.Add(Me.lbAr_hhNumcertDOP)
        Me.fm15GCertificato.Location = New System.Drawing.Point(468, 260)
        Me.fm15GCertificato.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GCertificato.Name = "fm15GCertificato"
        Me.fm15GCertificato.Size = New System.Drawing.Size(456, 120)
        Me.fm15GCertificato.Text = "CERTIFICATO DOP"
        Me.fm15GCertificato.Tile = True
        Me.fm15GCertificato.TileIndex = 3
        '
        'edAr_hhdatacertDOP
        '
        Me.edAr_hhdatacertDOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhdatacertDOP.EditValue = ""
        Me.edAr_hhdatacertDOP.Location = New System.Drawing.Point(112, 48)
        Me.edAr_hhdatacertDOP.Name = "edAr_hhdatacertDOP"
        Me.edAr_hhdatacertDOP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhdatacertDOP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhdatacertDOP.Properties.AutoHeight = False
        Me.edAr_hhdatacertDOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhdatacertDOP.Properties.MaxLength = 65536
        Me.edAr_hhdatacertDOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhdatacertDOP.Size = New System.Drawing.Size(112, 20)
        '
        'lbAr_hhdatacertDOP
        '
        Me.lbAr_hhdatacertDOP.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhdatacertDOP.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhdatacertDOP.Name = "lbAr_hhdatacertDOP"
        Me.lbAr_hhdatacertDOP.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhdatacertDOP.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhdatacertDOP.Text = "Data Cert. DOP"
        Me.lbAr_hhdatacertDOP.UseMnemonic = False
        '
        'edAr_hhnumcertDOP
        '
        Me.edAr_hhnumcertDOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhnumcertDOP.Location = New System.Drawing.Point(112, 24)
        Me.edAr_hhnumcertDOP.Name = "edAr_hhnumcertDOP"
        Me.edAr_hhnumcertDOP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhnumcertDOP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhnumcertDOP.Properties.AutoHeight = False
        Me.edAr_hhnumcertDOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhnumcertDOP.Properties.MaxLength = 65536
        Me.edAr_hhnumcertDOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhnumcertDOP.Size = New System.Drawing.Size(172, 20)
        '
        'lbAr_hhNumcertDOP
        '
        Me.lbAr_hhNumcertDOP.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhNumcertDOP.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhNumcertDOP.Name = "lbAr_hhNumcertDOP"
        Me.lbAr_hhNumcertDOP.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhNumcertDOP.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhNumcertDOP.Text = "Numero Cert. DOP"
        Me.lbAr_hhNumcertDOP.UseMnemonic = False
        '
        'fm15GGradi
        '
        Me.fm15GGradi.AllowDrop = True
        Me.fm15GGradi.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GGradi.Appearance.Options.UseBackColor = True
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhgradacid)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhgradalc)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhgginvecchiam)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhgginvecchiam)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhgradacid)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhpercIGP)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhgradalctot)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhpercIGP)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhgradalctot)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhgradalc)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhgradalcpot)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhgradalcpot)
        Me.fm15GGradi.Controls.Add(Me.edAr_hhmassavolumica)
        Me.fm15GGradi.Controls.Add(Me.lbAr_hhmassavolumica)
        Me.fm15GGradi.Location = New System.Drawing.Point(4, 516)
        Me.fm15GGradi.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GGradi.Name = "fm15GGradi"
        Me.fm15GGradi.Size = New System.Drawing.Size(224, 248)
        Me.fm15GGradi.Text = "GRADI E ALTRI VALORI"
        Me.fm15GGradi.Tile = True
        Me.fm15GGradi.TileIndex = 4
        '
        'lbAr_hhgradacid
        '
        Me.lbAr_hhgradacid.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgradacid.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhgradacid.Name = "lbAr_hhgradacid"
        Me.lbAr_hhgradacid.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgradacid.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhgradacid.Text = "Grd acidità"
        Me.lbAr_hhgradacid.UseMnemonic = False
        '
        'lbAr_hhgradalc
        '
        Me.lbAr_hhgradalc.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgradalc.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhgradalc.Name = "lbAr_hhgradalc"
        Me.lbAr_hhgradalc.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgradalc.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhgradalc.Text = "Grd alcol. eff."
        Me.lbAr_hhgradalc.UseMnemonic = False
        '
        'edAr_hhgginvecchiam
        '
        Me.edAr_hhgginvecchiam.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhgginvecchiam.Location = New System.Drawing.Point(112, 144)
        Me.edAr_hhgginvecchiam.Name = "edAr_hhgginvecchiam"
        Me.edAr_hhgginvecchiam.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgginvecchiam.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgginvecchiam.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgginvecchiam.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgginvecchiam.Properties.AutoHeight = False
        Me.edAr_hhgginvecchiam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgginvecchiam.Properties.MaxLength = 65536
        Me.edAr_hhgginvecchiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgginvecchiam.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhgginvecchiam
        '
        Me.lbAr_hhgginvecchiam.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgginvecchiam.Location = New System.Drawing.Point(4, 144)
        Me.lbAr_hhgginvecchiam.Name = "lbAr_hhgginvecchiam"
        Me.lbAr_hhgginvecchiam.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgginvecchiam.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhgginvecchiam.Text = "Giorni invecchiam."
        Me.lbAr_hhgginvecchiam.UseMnemonic = False
        '
        'edAr_hhgradacid
        '
        Me.edAr_hhgradacid.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhgradacid.Location = New System.Drawing.Point(112, 96)
        Me.edAr_hhgradacid.Name = "edAr_hhgradacid"
        Me.edAr_hhgradacid.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgradacid.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgradacid.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgradacid.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgradacid.Properties.AutoHeight = False
        Me.edAr_hhgradacid.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgradacid.Properties.MaxLength = 65536
        Me.edAr_hhgradacid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgradacid.Size = New System.Drawing.Size(80, 20)
        '
        'edAr_hhpercIGP
        '
        Me.edAr_hhpercIGP.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhpercIGP.Location = New System.Drawing.Point(112, 168)
        Me.edAr_hhpercIGP.Name = "edAr_hhpercIGP"
        Me.edAr_hhpercIGP.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhpercIGP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhpercIGP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhpercIGP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhpercIGP.Properties.AutoHeight = False
        Me.edAr_hhpercIGP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhpercIGP.Properties.MaxLength = 65536
        Me.edAr_hhpercIGP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhpercIGP.Size = New System.Drawing.Size(80, 20)
        '
        'edAr_hhgradalctot
        '
        Me.edAr_hhgradalctot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhgradalctot.Location = New System.Drawing.Point(112, 72)
        Me.edAr_hhgradalctot.Name = "edAr_hhgradalctot"
        Me.edAr_hhgradalctot.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgradalctot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgradalctot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgradalctot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgradalctot.Properties.AutoHeight = False
        Me.edAr_hhgradalctot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgradalctot.Properties.MaxLength = 65536
        Me.edAr_hhgradalctot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgradalctot.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhpercIGP
        '
        Me.lbAr_hhpercIGP.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhpercIGP.Location = New System.Drawing.Point(4, 168)
        Me.lbAr_hhpercIGP.Name = "lbAr_hhpercIGP"
        Me.lbAr_hhpercIGP.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhpercIGP.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhpercIGP.Text = "Percentuale IGP"
        Me.lbAr_hhpercIGP.UseMnemonic = False
        '
        'lbAr_hhgradalctot
        '
        Me.lbAr_hhgradalctot.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgradalctot.Location = New System.Drawing.Point(4, 72)
        Me.lbAr_hhgradalctot.Name = "lbAr_hhgradalctot"
        Me.lbAr_hhgradalctot.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgradalctot.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhgradalctot.Text = "Grd alcol. tot."
        Me.lbAr_hhgradalctot.UseMnemonic = False
        '
        'edAr_hhgradalc
        '
        Me.edAr_hhgradalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhgradalc.Location = New System.Drawing.Point(112, 48)
        Me.edAr_hhgradalc.Name = "edAr_hhgradalc"
        Me.edAr_hhgradalc.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgradalc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgradalc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgradalc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgradalc.Properties.AutoHeight = False
        Me.edAr_hhgradalc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgradalc.Properties.MaxLength = 65536
        Me.edAr_hhgradalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgradalc.Size = New System.Drawing.Size(80, 20)
        '
        'edAr_hhgradalcpot
        '
        Me.edAr_hhgradalcpot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhgradalcpot.Location = New System.Drawing.Point(112, 24)
        Me.edAr_hhgradalcpot.Name = "edAr_hhgradalcpot"
        Me.edAr_hhgradalcpot.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgradalcpot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgradalcpot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgradalcpot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgradalcpot.Properties.AutoHeight = False
        Me.edAr_hhgradalcpot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgradalcpot.Properties.MaxLength = 65536
        Me.edAr_hhgradalcpot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgradalcpot.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhgradalcpot
        '
        Me.lbAr_hhgradalcpot.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgradalcpot.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhgradalcpot.Name = "lbAr_hhgradalcpot"
        Me.lbAr_hhgradalcpot.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgradalcpot.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhgradalcpot.Text = "Grd alcol. pot."
        Me.lbAr_hhgradalcpot.UseMnemonic = False
        '
        'edAr_hhmassavolumica
        '
        Me.edAr_hhmassavolumica.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhmassavolumica.Location = New System.Drawing.Point(112, 120)
        Me.edAr_hhmassavolumica.Name = "edAr_hhmassavolumica"
        Me.edAr_hhmassavolumica.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhmassavolumica.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhmassavolumica.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhmassavolumica.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhmassavolumica.Properties.AutoHeight = False
        Me.edAr_hhmassavolumica.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhmassavolumica.Properties.MaxLength = 65536
        Me.edAr_hhmassavolumica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhmassavolumica.Size = New System.Drawing.Size(80, 20)
        '
        'lbAr_hhmassavolumica
        '
        Me.lbAr_hhmassavolumica.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhmassavolumica.Location = New System.Drawing.Point(4, 120)
        Me.lbAr_hhmassavolumica.Name = "lbAr_hhmassavolumica"
        Me.lbAr_hhmassavolumica.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhmassavolumica.Size = New System.Drawing.Size(108, 20)
        Me.lbAr_hhmassavolumica.Text = "Massa Volum."
        Me.lbAr_hhmassavolumica.UseMnemonic = False
        '
        'fm15GAccisa
        '
        Me.fm15GAccisa.AllowDrop = True
        Me.fm15GAccisa.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GAccisa.Appearance.Options.UseBackColor = True
        Me.fm15GAccisa.Controls.Add(Me.lbAr_hhcadd)
        Me.fm15GAccisa.Controls.Add(Me.edAr_hhcadd)
        Me.fm15GAccisa.Controls.Add(Me.lbAr_hhtaric)
        Me.fm15GAccisa.Controls.Add(Me.edAr_hhtaric)
        Me.fm15GAccisa.Controls.Add(Me.lbNC)
        Me.fm15GAccisa.Controls.Add(Me.lbXx_hhNC)
        Me.fm15GAccisa.Controls.Add(Me.lbAr_hhcpa)
        Me.fm15GAccisa.Controls.Add(Me.edAr_hhcpa)
        Me.fm15GAccisa.Location = New System.Drawing.Point(236, 516)
        Me.fm15GAccisa.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GAccisa.Name = "fm15GAccisa"
        Me.fm15GAccisa.Size = New System.Drawing.Size(224, 248)
        Me.fm15GAccisa.Text = "CODIFICA PER ACCISE TELEM."
        Me.fm15GAccisa.Tile = True
        Me.fm15GAccisa.TileIndex = 5
        '
        'lbAr_hhcadd
        '
        Me.lbAr_hhcadd.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcadd.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhcadd.Name = "lbAr_hhcadd"
        Me.lbAr_hhcadd.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcadd.Size = New System.Drawing.Size(56, 20)
        Me.lbAr_hhcadd.Text = "CADD"
        Me.lbAr_hhcadd.UseMnemonic = False
        '
        'edAr_hhcadd
        '
        Me.edAr_hhcadd.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcadd.Location = New System.Drawing.Point(68, 96)
        Me.edAr_hhcadd.Name = "edAr_hhcadd"
        Me.edAr_hhcadd.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcadd.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcadd.Properties.AutoHeight = False
        Me.edAr_hhcadd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcadd.Properties.MaxLength = 65536
        Me.edAr_hhcadd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcadd.Size = New System.Drawing.Size(116, 20)
        '
        'lbAr_hhtaric
        '
        Me.lbAr_hhtaric.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhtaric.Location = New System.Drawing.Point(4, 72)
        Me.lbAr_hhtaric.Name = "lbAr_hhtaric"
        Me.lbAr_hhtaric.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhtaric.Size = New System.Drawing.Size(56, 20)
        Me.lbAr_hhtaric.Text = "TARIC"
        Me.lbAr_hhtaric.UseMnemonic = False
        '
        'edAr_hhtaric
        '
        Me.edAr_hhtaric.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhtaric.Location = New System.Drawing.Point(68, 72)
        Me.edAr_hhtaric.Name = "edAr_hhtaric"
        Me.edAr_hhtaric.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhtaric.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhtaric.Properties.AutoHeight = False
        Me.edAr_hhtaric.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhtaric.Properties.MaxLength = 65536
        Me.edAr_hhtaric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhtaric.Size = New System.Drawing.Size(116, 20)
        '
        'lbNC
        '
        Me.lbNC.BackColor = System.Drawing.Color.Transparent
        Me.lbNC.Location = New System.Drawing.Point(4, 48)
        Me.lbNC.Name = "lbNC"
        Me.lbNC.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbNC.Size = New System.Drawing.Size(56, 20)
        Me.lbNC.Text = "NC"
        Me.lbNC.UseMnemonic = False
        '
        'lbXx_hhNC
        '
        Me.lbXx_hhNC.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhNC.Location = New System.Drawing.Point(68, 48)
        Me.lbXx_hhNC.Name = "lbXx_hhNC"
        Me.lbXx_hhNC.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhNC.Size = New System.Drawing.Size(116, 20)
        Me.lbXx_hhNC.UseMnemonic = False
        '
        'lbAr_hhcpa
        '
        Me.lbAr_hhcpa.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcpa.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhcpa.Name = "lbAr_hhcpa"
        Me.lbAr_hhcpa.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcpa.Size = New System.Drawing.Size(56, 20)
        Me.lbAr_hhcpa.Text = "CPA"
        Me.lbAr_hhcpa.UseMnemonic = False
        '
        'edAr_hhcpa
        '
        Me.edAr_hhcpa.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcpa.Location = New System.Drawing.Point(68, 24)
        Me.edAr_hhcpa.Name = "edAr_hhcpa"
        Me.edAr_hhcpa.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcpa.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcpa.Properties.AutoHeight = False
        Me.edAr_hhcpa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcpa.Properties.MaxLength = 65536
        Me.edAr_hhcpa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcpa.Size = New System.Drawing.Size(116, 20)
        '
        'fm15GIdTelematico
        '
        Me.fm15GIdTelematico.AllowDrop = True
        Me.fm15GIdTelematico.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GIdTelematico.Appearance.Options.UseBackColor = True
        Me.fm15GIdTelematico.Controls.Add(Me.lbVerificaUM)
        Me.fm15GIdTelematico.Controls.Add(Me.edAr_hhidtelematico)
        Me.fm15GIdTelematico.Location = New System.Drawing.Point(468, 516)
        Me.fm15GIdTelematico.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GIdTelematico.Name = "fm15GIdTelematico"
        Me.fm15GIdTelematico.Size = New System.Drawing.Size(456, 120)
        Me.fm15GIdTelematico.Text = "ID TELEMATICO"
        Me.fm15GIdTelematico.Tile = True
        Me.fm15GIdTelematico.TileIndex = 6
        '
        'lbVerificaUM
        '
        Me.lbVerificaUM.BackColor = System.Drawing.Color.Transparent
        Me.lbVerificaUM.Location = New System.Drawing.Point(4, 48)
        Me.lbVerificaUM.Name = "lbVerificaUM"
        Me.lbVerificaUM.Size = New System.Drawing.Size(284, 44)
        Me.lbVerificaUM.Text = "Verifica UM"
        Me.lbVerificaUM.UseMnemonic = False
        '
        'edAr_hhidtelematico
        '
        Me.edAr_hhidtelematico.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhidtelematico.Location = New System.Drawing.Point(4, 24)
        Me.edAr_hhidtelematico.Name = "edAr_hhidtelematico"
        Me.edAr_hhidtelematico.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhidtelematico.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhidtelematico.Properties.AutoHeight = False
        Me.edAr_hhidtelematico.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhidtelematico.Properties.MaxLength = 65536
        Me.edAr_hhidtelematico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhidtelematico.Size = New System.Drawing.Size(284, 20)
        '
        'fm15GPraticheEnologiche
        '
        Me.fm15GPraticheEnologiche.AllowDrop = True
        Me.fm15GPraticheEnologiche.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GPraticheEnologiche.Appearance.Options.UseBackColor = True
        Me.fm15GPraticheEnologiche.Controls.Add(Me.grPraticheEnologiche)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.edAr_hhtrattamento)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.lbXx_hhtrattamento)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.lbAr_hhtrattamento)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.edAr_hhmetodoPE)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.lbXx_hhmetodoPE)
        Me.fm15GPraticheEnologiche.Controls.Add(Me.lbAr_hhmetodoPE)
        Me.fm15GPraticheEnologiche.Location = New System.Drawing.Point(4, 772)
        Me.fm15GPraticheEnologiche.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GPraticheEnologiche.Name = "fm15GPraticheEnologiche"
        Me.fm15GPraticheEnologiche.Size = New System.Drawing.Size(456, 248)
        Me.fm15GPraticheEnologiche.Text = "PRATICHE ENOLOGICHE"
        Me.fm15GPraticheEnologiche.Tile = True
        Me.fm15GPraticheEnologiche.TileIndex = 7
        '
        'grPraticheEnologiche
        '
        Me.grPraticheEnologiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grPraticheEnologiche.Location = New System.Drawing.Point(4, 72)
        Me.grPraticheEnologiche.MainView = Me.grvPraticheEnologiche
        Me.grPraticheEnologiche.Name = "grPraticheEnologiche"
        Me.grPraticheEnologiche.Size = New System.Drawing.Size(448, 172)
        Me.grPraticheEnologiche.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPraticheEnologiche})
        '
        'grvPraticheEnologiche
        '
        Me.grvPraticheEnologiche.ActiveFilterEnabled = False
        Me.grvPraticheEnologiche.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.pe_codart, Me.pe_codhhpe, Me.xx_deshhpe})
        Me.grvPraticheEnologiche.Enabled = True
        Me.grvPraticheEnologiche.GridControl = Me.grPraticheEnologiche
        Me.grvPraticheEnologiche.Name = "grvPraticheEnologiche"
        Me.grvPraticheEnologiche.OptionsCustomization.AllowRowSizing = True
        Me.grvPraticheEnologiche.OptionsFilter.AllowFilterEditor = False
        Me.grvPraticheEnologiche.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPraticheEnologiche.OptionsNavigation.UseTabKey = False
        Me.grvPraticheEnologiche.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPraticheEnologiche.OptionsView.ColumnAutoWidth = False
        Me.grvPraticheEnologiche.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPraticheEnologiche.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPraticheEnologiche.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPraticheEnologiche.OptionsView.ShowGroupPanel = False
        '
        'pe_codart
        '
        Me.pe_codart.AppearanceCell.Options.UseBackColor = True
        Me.pe_codart.AppearanceCell.Options.UseTextOptions = True
        Me.pe_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.pe_codart.Caption = "Articolo"
        Me.pe_codart.Enabled = True
        Me.pe_codart.FieldName = "pe_codart"
        Me.pe_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pe_codart.Name = "pe_codart"
        Me.pe_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pe_codart.OptionsFilter.AllowFilter = False
        Me.pe_codart.Visible = True
        Me.pe_codart.VisibleIndex = 0
        Me.pe_codart.Width = 92
        '
        'pe_codhhpe
        '
        Me.pe_codhhpe.AppearanceCell.Options.UseBackColor = True
        Me.pe_codhhpe.AppearanceCell.Options.UseTextOptions = True
        Me.pe_codhhpe.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.pe_codhhpe.Caption = "Cod.Pratica"
        Me.pe_codhhpe.Enabled = True
        Me.pe_codhhpe.FieldName = "pe_codhhpe"
        Me.pe_codhhpe.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pe_codhhpe.Name = "pe_codhhpe"
        Me.pe_codhhpe.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pe_codhhpe.OptionsFilter.AllowFilter = False
        Me.pe_codhhpe.Visible = True
        Me.pe_codhhpe.VisibleIndex = 1
        Me.pe_codhhpe.Width = 125
        '
        'xx_deshhpe
        '
        Me.xx_deshhpe.AppearanceCell.Options.UseBackColor = True
        Me.xx_deshhpe.AppearanceCell.Options.UseTextOptions = True
        Me.xx_deshhpe.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_deshhpe.Caption = "Des.Pratica"
        Me.xx_deshhpe.Enabled = True
        Me.xx_deshhpe.FieldName = "xx_deshhpe"
        Me.xx_deshhpe.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_deshhpe.Name = "xx_deshhpe"
        Me.xx_deshhpe.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_deshhpe.OptionsFilter.AllowFilter = False
        Me.xx_deshhpe.Visible = True
        Me.xx_deshhpe.VisibleIndex = 2
        Me.xx_deshhpe.Width = 430
        '
        'edAr_hhtrattamento
        '
        Me.edAr_hhtrattamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhtrattamento.Location = New System.Drawing.Point(80, 48)
        Me.edAr_hhtrattamento.Name = "edAr_hhtrattamento"
        Me.edAr_hhtrattamento.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhtrattamento.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhtrattamento.Properties.AutoHeight = False
        Me.edAr_hhtrattamento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhtrattamento.Properties.MaxLength = 65536
        Me.edAr_hhtrattamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhtrattamento.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhtrattamento
        '
        Me.lbXx_hhtrattamento.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhtrattamento.Location = New System.Drawing.Point(236, 48)
        Me.lbXx_hhtrattamento.Name = "lbXx_hhtrattamento"
        Me.lbXx_hhtrattamento.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhtrattamento.Size = New System.Drawing.Size(216, 20)
        Me.lbXx_hhtrattamento.UseMnemonic = False
        '
        'lbAr_hhtrattamento
        '
        Me.lbAr_hhtrattamento.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhtrattamento.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhtrattamento.Name = "lbAr_hhtrattamento"
        Me.lbAr_hhtrattamento.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhtrattamento.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhtrattamento.Text = "Trattamento"
        Me.lbAr_hhtrattamento.UseMnemonic = False
        '
        'edAr_hhmetodoPE
        '
        Me.edAr_hhmetodoPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhmetodoPE.Location = New System.Drawing.Point(80, 24)
        Me.edAr_hhmetodoPE.Name = "edAr_hhmetodoPE"
        Me.edAr_hhmetodoPE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhmetodoPE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhmetodoPE.Properties.AutoHeight = False
        Me.edAr_hhmetodoPE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhmetodoPE.Properties.MaxLength = 65536
        Me.edAr_hhmetodoPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhmetodoPE.Size = New System.Drawing.Size(144, 20)
        '
        'lbXx_hhmetodoPE
        '
        Me.lbXx_hhmetodoPE.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhmetodoPE.Location = New System.Drawing.Point(236, 24)
        Me.lbXx_hhmetodoPE.Name = "lbXx_hhmetodoPE"
        Me.lbXx_hhmetodoPE.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhmetodoPE.Size = New System.Drawing.Size(216, 20)
        Me.lbXx_hhmetodoPE.UseMnemonic = False
        '
        'lbAr_hhmetodoPE
        '
        Me.lbAr_hhmetodoPE.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhmetodoPE.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhmetodoPE.Name = "lbAr_hhmetodoPE"
        Me.lbAr_hhmetodoPE.Size = New System.Drawing.Size(76, 20)
        Me.lbAr_hhmetodoPE.Text = "Metodo PE"
        Me.lbAr_hhmetodoPE.UseMnemonic = False
        '
        'fm15GMenzioniTradizionali
        '
        Me.fm15GMenzioniTradizionali.AllowDrop = True
        Me.fm15GMenzioniTradizionali.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GMenzioniTradizionali.Appearance.Options.UseBackColor = True
        Me.fm15GMenzioniTradizionali.Controls.Add(Me.grMenzioniTradizionali)
        Me.fm15GMenzioniTradizionali.Location = New System.Drawing.Point(468, 772)
        Me.fm15GMenzioniTradizionali.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GMenzioniTradizionali.Name = "fm15GMenzioniTradizionali"
        Me.fm15GMenzioniTradizionali.Size = New System.Drawing.Size(456, 248)
        Me.fm15GMenzioniTradizionali.Text = "MENZIONI TRADIZIONALI"
        Me.fm15GMenzioniTradizionali.Tile = True
        Me.fm15GMenzioniTradizionali.TileIndex = 8
        '
        'grMenzioniTradizionali
        '
        Me.grMenzioniTradizionali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grMenzioniTradizionali.Location = New System.Drawing.Point(2, 21)
        Me.grMenzioniTradizionali.MainView = Me.grvMenzioniTradizionali
        Me.grMenzioniTradizionali.Name = "grMenzioniTradizionali"
        Me.grMenzioniTradizionali.Size = New System.Drawing.Size(452, 225)
        Me.grMenzioniTradizionali.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvMenzioniTradizionali})
        '
        'grvMenzioniTradizionali
        '
        Me.grvMenzioniTradizionali.ActiveFilterEnabled = False
        Me.grvMenzioniTradizionali.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mt_codart, Me.mt_codhhmt, Me.xx_deshhmt})
        Me.grvMenzioniTradizionali.Enabled = True
        Me.grvMenzioniTradizionali.GridControl = Me.grMenzioniTradizionali
        Me.grvMenzioniTradizionali.Name = "grvMenzioniTradizionali"
        Me.grvMenzioniTradizionali.OptionsCustomization.AllowRowSizing = True
        Me.grvMenzioniTradizionali.OptionsFilter.AllowFilterEditor = False
        Me.grvMenzioniTradizionali.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvMenzioniTradizionali.OptionsNavigation.UseTabKey = False
        Me.grvMenzioniTradizionali.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvMenzioniTradizionali.OptionsView.ColumnAutoWidth = False
        Me.grvMenzioniTradizionali.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvMenzioniTradizionali.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvMenzioniTradizionali.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvMenzioniTradizionali.OptionsView.ShowGroupPanel = False
        '
        'mt_codart
        '
        Me.mt_codart.AppearanceCell.Options.UseBackColor = True
        Me.mt_codart.AppearanceCell.Options.UseTextOptions = True
        Me.mt_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mt_codart.Caption = "Articolo"
        Me.mt_codart.Enabled = True
        Me.mt_codart.FieldName = "mt_codart"
        Me.mt_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mt_codart.Name = "mt_codart"
        Me.mt_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mt_codart.OptionsFilter.AllowFilter = False
        Me.mt_codart.Visible = True
        Me.mt_codart.VisibleIndex = 0
        Me.mt_codart.Width = 92
        '
        'mt_codhhmt
        '
        Me.mt_codhhmt.AppearanceCell.Options.UseBackColor = True
        Me.mt_codhhmt.AppearanceCell.Options.UseTextOptions = True
        Me.mt_codhhmt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mt_codhhmt.Caption = "Cod.Menzione"
        Me.mt_codhhmt.Enabled = True
        Me.mt_codhhmt.FieldName = "mt_codhhmt"
        Me.mt_codhhmt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mt_codhhmt.Name = "mt_codhhmt"
        Me.mt_codhhmt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mt_codhhmt.OptionsFilter.AllowFilter = False
        Me.mt_codhhmt.Visible = True
        Me.mt_codhhmt.VisibleIndex = 1
        Me.mt_codhhmt.Width = 125
        '
        'xx_deshhmt
        '
        Me.xx_deshhmt.AppearanceCell.Options.UseBackColor = True
        Me.xx_deshhmt.AppearanceCell.Options.UseTextOptions = True
        Me.xx_deshhmt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_deshhmt.Caption = "Des.Menzione"
        Me.xx_deshhmt.Enabled = True
        Me.xx_deshhmt.FieldName = "xx_deshhmt"
        Me.xx_deshhmt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_deshhmt.Name = "xx_deshhmt"
        Me.xx_deshhmt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_deshhmt.OptionsFilter.AllowFilter = False
        Me.xx_deshhmt.Visible = True
        Me.xx_deshhmt.VisibleIndex = 2
        Me.xx_deshhmt.Width = 430
        '
        'fm15GVarieta
        '
        Me.fm15GVarieta.AllowDrop = True
        Me.fm15GVarieta.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GVarieta.Appearance.Options.UseBackColor = True
        Me.fm15GVarieta.Controls.Add(Me.grVarieta)
        Me.fm15GVarieta.Location = New System.Drawing.Point(4, 1028)
        Me.fm15GVarieta.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GVarieta.Name = "fm15GVarieta"
        Me.fm15GVarieta.Size = New System.Drawing.Size(456, 248)
        Me.fm15GVarieta.Text = "VARIETA'"
        Me.fm15GVarieta.Tile = True
        Me.fm15GVarieta.TileIndex = 9
        '
        'grVarieta
        '
        Me.grVarieta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grVarieta.Location = New System.Drawing.Point(2, 21)
        Me.grVarieta.MainView = Me.grvVarieta
        Me.grVarieta.Name = "grVarieta"
        Me.grVarieta.Size = New System.Drawing.Size(452, 225)
        Me.grVarieta.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvVarieta})
        '
        'grvVarieta
        '
        Me.grvVarieta.ActiveFilterEnabled = False
        Me.grvVarieta.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.vr_codart, Me.vr_codhhvr, Me.xx_deshhvr, Me.vr_percentuale})
        Me.grvVarieta.Enabled = True
        Me.grvVarieta.GridControl = Me.grVarieta
        Me.grvVarieta.Name = "grvVarieta"
        Me.grvVarieta.OptionsCustomization.AllowRowSizing = True
        Me.grvVarieta.OptionsFilter.AllowFilterEditor = False
        Me.grvVarieta.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvVarieta.OptionsNavigation.UseTabKey = False
        Me.grvVarieta.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvVarieta.OptionsView.ColumnAutoWidth = False
        Me.grvVarieta.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvVarieta.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvVarieta.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvVarieta.OptionsView.ShowGroupPanel = False
        '
        'vr_codart
        '
        Me.vr_codart.AppearanceCell.Options.UseBackColor = True
        Me.vr_codart.AppearanceCell.Options.UseTextOptions = True
        Me.vr_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.vr_codart.Caption = "Articolo"
        Me.vr_codart.Enabled = True
        Me.vr_codart.FieldName = "vr_codart"
        Me.vr_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.vr_codart.Name = "vr_codart"
        Me.vr_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.vr_codart.OptionsFilter.AllowFilter = False
        Me.vr_codart.Visible = True
        Me.vr_codart.VisibleIndex = 0
        Me.vr_codart.Width = 92
        '
        'vr_codhhvr
        '
        Me.vr_codhhvr.AppearanceCell.Options.UseBackColor = True
        Me.vr_codhhvr.AppearanceCell.Options.UseTextOptions = True
        Me.vr_codhhvr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.vr_codhhvr.Caption = "Cod.Varietà"
        Me.vr_codhhvr.Enabled = True
        Me.vr_codhhvr.FieldName = "vr_codhhvr"
        Me.vr_codhhvr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.vr_codhhvr.Name = "vr_codhhvr"
        Me.vr_codhhvr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.vr_codhhvr.OptionsFilter.AllowFilter = False
        Me.vr_codhhvr.Visible = True
        Me.vr_codhhvr.VisibleIndex = 1
        Me.vr_codhhvr.Width = 125
        '
        'xx_deshhvr
        '
        Me.xx_deshhvr.AppearanceCell.Options.UseBackColor = True
        Me.xx_deshhvr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_deshhvr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_deshhvr.Caption = "Des.Varietà"
        Me.xx_deshhvr.Enabled = True
        Me.xx_deshhvr.FieldName = "xx_deshhvr"
        Me.xx_deshhvr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_deshhvr.Name = "xx_deshhvr"
        Me.xx_deshhvr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_deshhvr.OptionsFilter.AllowFilter = False
        Me.xx_deshhvr.Visible = True
        Me.xx_deshhvr.VisibleIndex = 2
        Me.xx_deshhvr.Width = 430
        '
        'vr_percentuale
        '
        Me.vr_percentuale.AppearanceCell.Options.UseBackColor = True
        Me.vr_percentuale.AppearanceCell.Options.UseTextOptions = True
        Me.vr_percentuale.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.vr_percentuale.Caption = "Percentuale"
        Me.vr_percentuale.Enabled = True
        Me.vr_percentuale.FieldName = "vr_percentuale"
        Me.vr_percentuale.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.vr_percentuale.Name = "vr_percentuale"
        Me.vr_percentuale.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.vr_percentuale.OptionsFilter.AllowFilter = False
        Me.vr_percentuale.Visible = True
        Me.vr_percentuale.VisibleIndex = 3
        Me.vr_percentuale.Width = 125
        '
        'fm15GPaesiProvenienza
        '
        Me.fm15GPaesiProvenienza.AllowDrop = True
        Me.fm15GPaesiProvenienza.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GPaesiProvenienza.Appearance.Options.UseBackColor = True
        Me.fm15GPaesiProvenienza.Controls.Add(Me.grPaesiProvenienza)
        Me.fm15GPaesiProvenienza.Location = New System.Drawing.Point(468, 1028)
        Me.fm15GPaesiProvenienza.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GPaesiProvenienza.Name = "fm15GPaesiProvenienza"
        Me.fm15GPaesiProvenienza.Size = New System.Drawing.Size(224, 248)
        Me.fm15GPaesiProvenienza.Text = "PAESI PROVENIENZA"
        Me.fm15GPaesiProvenienza.Tile = True
        Me.fm15GPaesiProvenienza.TileIndex = 10
        '
        'grPaesiProvenienza
        '
        Me.grPaesiProvenienza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grPaesiProvenienza.Location = New System.Drawing.Point(2, 21)
        Me.grPaesiProvenienza.MainView = Me.grvPaesiProvenienza
        Me.grPaesiProvenienza.Name = "grPaesiProvenienza"
        Me.grPaesiProvenienza.Size = New System.Drawing.Size(220, 225)
        Me.grPaesiProvenienza.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPaesiProvenienza})
        '
        'grvPaesiProvenienza
        '
        Me.grvPaesiProvenienza.ActiveFilterEnabled = False
        Me.grvPaesiProvenienza.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.pp_codart, Me.pp_codhhpp})
        Me.grvPaesiProvenienza.Enabled = True
        Me.grvPaesiProvenienza.GridControl = Me.grPaesiProvenienza
        Me.grvPaesiProvenienza.Name = "grvPaesiProvenienza"
        Me.grvPaesiProvenienza.OptionsCustomization.AllowRowSizing = True
        Me.grvPaesiProvenienza.OptionsFilter.AllowFilterEditor = False
        Me.grvPaesiProvenienza.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPaesiProvenienza.OptionsNavigation.UseTabKey = False
        Me.grvPaesiProvenienza.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPaesiProvenienza.OptionsView.ColumnAutoWidth = False
        Me.grvPaesiProvenienza.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPaesiProvenienza.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPaesiProvenienza.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPaesiProvenienza.OptionsView.ShowGroupPanel = False
        '
        'pp_codart
        '
        Me.pp_codart.AppearanceCell.Options.UseBackColor = True
        Me.pp_codart.AppearanceCell.Options.UseTextOptions = True
        Me.pp_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.pp_codart.Caption = "Articolo"
        Me.pp_codart.Enabled = True
        Me.pp_codart.FieldName = "pp_codart"
        Me.pp_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pp_codart.Name = "pp_codart"
        Me.pp_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pp_codart.OptionsFilter.AllowFilter = False
        Me.pp_codart.Visible = True
        Me.pp_codart.VisibleIndex = 0
        Me.pp_codart.Width = 92
        '
        'pp_codhhpp
        '
        Me.pp_codhhpp.AppearanceCell.Options.UseBackColor = True
        Me.pp_codhhpp.AppearanceCell.Options.UseTextOptions = True
        Me.pp_codhhpp.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.pp_codhhpp.Caption = "Cod.Paese"
        Me.pp_codhhpp.Enabled = True
        Me.pp_codhhpp.FieldName = "pp_codhhpp"
        Me.pp_codhhpp.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pp_codhhpp.Name = "pp_codhhpp"
        Me.pp_codhhpp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pp_codhhpp.OptionsFilter.AllowFilter = False
        Me.pp_codhhpp.Visible = True
        Me.pp_codhhpp.VisibleIndex = 1
        Me.pp_codhhpp.Width = 125
        '
        'fm15GAltro
        '
        Me.fm15GAltro.AllowDrop = True
        Me.fm15GAltro.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fm15GAltro.Appearance.Options.UseBackColor = True
        Me.fm15GAltro.Controls.Add(Me.edAr_hhcoddbvuotiforn)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhcoddbvuotiforn)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhpercsupdoc)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhartsupero)
        Me.fm15GAltro.Controls.Add(Me.lbXx_hhartsupero)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhpercsupdoc)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhartsupero)
        Me.fm15GAltro.Controls.Add(Me.cbAr_hhgruppouva)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhtipovinificazione)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhtipovinificazione)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhgruppouva)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhgradomin)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhresa)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhgradomin)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhresa)
        Me.fm15GAltro.Controls.Add(Me.ckAr_hhvuoto)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhcodconf)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhcodconf)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhvalorizz)
        Me.fm15GAltro.Controls.Add(Me.cbAr_hhvalorizz)
        Me.fm15GAltro.Controls.Add(Me.edAr_hhcodcont)
        Me.fm15GAltro.Controls.Add(Me.lbXx_hhcodcont)
        Me.fm15GAltro.Controls.Add(Me.lbAr_hhcodcont)
        Me.fm15GAltro.Location = New System.Drawing.Point(4, 1284)
        Me.fm15GAltro.Margin = New System.Windows.Forms.Padding(4)
        Me.fm15GAltro.Name = "fm15GAltro"
        Me.fm15GAltro.Size = New System.Drawing.Size(456, 248)
        Me.fm15GAltro.Text = "ALTRO"
        Me.fm15GAltro.Tile = True
        Me.fm15GAltro.TileIndex = 11
        '
        'edAr_hhpercsupdoc
        '
        Me.edAr_hhpercsupdoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhpercsupdoc.Location = New System.Drawing.Point(104, 144)
        Me.edAr_hhpercsupdoc.Name = "edAr_hhpercsupdoc"
        Me.edAr_hhpercsupdoc.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhpercsupdoc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhpercsupdoc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhpercsupdoc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhpercsupdoc.Properties.AutoHeight = False
        Me.edAr_hhpercsupdoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhpercsupdoc.Properties.MaxLength = 65536
        Me.edAr_hhpercsupdoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhpercsupdoc.Size = New System.Drawing.Size(104, 20)
        '
        'edAr_hhartsupero
        '
        Me.edAr_hhartsupero.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhartsupero.Location = New System.Drawing.Point(104, 168)
        Me.edAr_hhartsupero.Name = "edAr_hhartsupero"
        Me.edAr_hhartsupero.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhartsupero.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhartsupero.Properties.AutoHeight = False
        Me.edAr_hhartsupero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhartsupero.Properties.MaxLength = 65536
        Me.edAr_hhartsupero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhartsupero.Size = New System.Drawing.Size(176, 20)
        '
        'lbXx_hhartsupero
        '
        Me.lbXx_hhartsupero.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhartsupero.Location = New System.Drawing.Point(288, 168)
        Me.lbXx_hhartsupero.Name = "lbXx_hhartsupero"
        Me.lbXx_hhartsupero.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhartsupero.Size = New System.Drawing.Size(164, 20)
        Me.lbXx_hhartsupero.UseMnemonic = False
        '
        'lbAr_hhpercsupdoc
        '
        Me.lbAr_hhpercsupdoc.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhpercsupdoc.Location = New System.Drawing.Point(4, 144)
        Me.lbAr_hhpercsupdoc.Name = "lbAr_hhpercsupdoc"
        Me.lbAr_hhpercsupdoc.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhpercsupdoc.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhpercsupdoc.Text = "Perc. sup. DOC"
        Me.lbAr_hhpercsupdoc.UseMnemonic = False
        '
        'lbAr_hhartsupero
        '
        Me.lbAr_hhartsupero.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhartsupero.Location = New System.Drawing.Point(4, 168)
        Me.lbAr_hhartsupero.Name = "lbAr_hhartsupero"
        Me.lbAr_hhartsupero.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhartsupero.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhartsupero.Text = "Art. sup. DOC"
        Me.lbAr_hhartsupero.UseMnemonic = False
        '
        'cbAr_hhgruppouva
        '
        Me.cbAr_hhgruppouva.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAr_hhgruppouva.Location = New System.Drawing.Point(316, 120)
        Me.cbAr_hhgruppouva.Name = "cbAr_hhgruppouva"
        Me.cbAr_hhgruppouva.Properties.AutoHeight = False
        Me.cbAr_hhgruppouva.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAr_hhgruppouva.Properties.DropDownRows = 30
        Me.cbAr_hhgruppouva.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbAr_hhgruppouva.Size = New System.Drawing.Size(136, 20)
        '
        'edAr_hhtipovinificazione
        '
        Me.edAr_hhtipovinificazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhtipovinificazione.Location = New System.Drawing.Point(104, 120)
        Me.edAr_hhtipovinificazione.Name = "edAr_hhtipovinificazione"
        Me.edAr_hhtipovinificazione.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhtipovinificazione.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhtipovinificazione.Properties.AutoHeight = False
        Me.edAr_hhtipovinificazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhtipovinificazione.Properties.MaxLength = 65536
        Me.edAr_hhtipovinificazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhtipovinificazione.Size = New System.Drawing.Size(104, 20)
        '
        'lbAr_hhtipovinificazione
        '
        Me.lbAr_hhtipovinificazione.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhtipovinificazione.Location = New System.Drawing.Point(4, 120)
        Me.lbAr_hhtipovinificazione.Name = "lbAr_hhtipovinificazione"
        Me.lbAr_hhtipovinificazione.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhtipovinificazione.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhtipovinificazione.Text = "Tipo vinific."
        Me.lbAr_hhtipovinificazione.UseMnemonic = False
        '
        'lbAr_hhgruppouva
        '
        Me.lbAr_hhgruppouva.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgruppouva.Location = New System.Drawing.Point(228, 120)
        Me.lbAr_hhgruppouva.Name = "lbAr_hhgruppouva"
        Me.lbAr_hhgruppouva.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgruppouva.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhgruppouva.Text = "Raggruppamento"
        Me.lbAr_hhgruppouva.UseMnemonic = False
        '
        'edAr_hhgradomin
        '
        Me.edAr_hhgradomin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edAr_hhgradomin.Location = New System.Drawing.Point(104, 96)
        Me.edAr_hhgradomin.Name = "edAr_hhgradomin"
        Me.edAr_hhgradomin.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhgradomin.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhgradomin.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhgradomin.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhgradomin.Properties.AutoHeight = False
        Me.edAr_hhgradomin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhgradomin.Properties.MaxLength = 65536
        Me.edAr_hhgradomin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhgradomin.Size = New System.Drawing.Size(104, 20)
        '
        'edAr_hhresa
        '
        Me.edAr_hhresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhresa.Location = New System.Drawing.Point(316, 96)
        Me.edAr_hhresa.Name = "edAr_hhresa"
        Me.edAr_hhresa.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhresa.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhresa.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhresa.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhresa.Properties.AutoHeight = False
        Me.edAr_hhresa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhresa.Properties.MaxLength = 65536
        Me.edAr_hhresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhresa.Size = New System.Drawing.Size(104, 20)
        '
        'lbAr_hhgradomin
        '
        Me.lbAr_hhgradomin.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhgradomin.Location = New System.Drawing.Point(4, 96)
        Me.lbAr_hhgradomin.Name = "lbAr_hhgradomin"
        Me.lbAr_hhgradomin.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhgradomin.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhgradomin.Text = "Grado minimo"
        Me.lbAr_hhgradomin.UseMnemonic = False
        '
        'lbAr_hhresa
        '
        Me.lbAr_hhresa.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhresa.Location = New System.Drawing.Point(228, 96)
        Me.lbAr_hhresa.Name = "lbAr_hhresa"
        Me.lbAr_hhresa.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhresa.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhresa.Text = "Resa Kg/ha"
        Me.lbAr_hhresa.UseMnemonic = False
        '
        'ckAr_hhvuoto
        '
        Me.ckAr_hhvuoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAr_hhvuoto.Location = New System.Drawing.Point(364, 192)
        Me.ckAr_hhvuoto.Name = "ckAr_hhvuoto"
        Me.ckAr_hhvuoto.SOLNONEXBordeStyle = SytaVan.SOLNONEXCheckBox.SOLNONEXBorderStyle.LabelBorder
        Me.ckAr_hhvuoto.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAr_hhvuoto.Properties.Appearance.Options.UseBackColor = True
        Me.ckAr_hhvuoto.Properties.AutoHeight = False
        Me.ckAr_hhvuoto.Properties.Caption = "&Vuoto"
        Me.ckAr_hhvuoto.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.ckAr_hhvuoto.Properties.PictureChecked = CType(resources.GetObject("ckAr_hhvuoto.Properties.PictureChecked"), System.Drawing.Image)
        Me.ckAr_hhvuoto.Properties.PictureUnchecked = CType(resources.GetObject("ckAr_hhvuoto.Properties.PictureUnchecked"), System.Drawing.Image)
        Me.ckAr_hhvuoto.Size = New System.Drawing.Size(88, 20)
        '
        'edAr_hhcodconf
        '
        Me.edAr_hhcodconf.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodconf.Location = New System.Drawing.Point(104, 72)
        Me.edAr_hhcodconf.Name = "edAr_hhcodconf"
        Me.edAr_hhcodconf.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodconf.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodconf.Properties.AutoHeight = False
        Me.edAr_hhcodconf.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodconf.Properties.MaxLength = 65536
        Me.edAr_hhcodconf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodconf.Size = New System.Drawing.Size(212, 20)
        '
        'lbAr_hhcodconf
        '
        Me.lbAr_hhcodconf.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodconf.Location = New System.Drawing.Point(4, 72)
        Me.lbAr_hhcodconf.Name = "lbAr_hhcodconf"
        Me.lbAr_hhcodconf.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodconf.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhcodconf.Text = "Codice confez."
        Me.lbAr_hhcodconf.UseMnemonic = False
        '
        'lbAr_hhvalorizz
        '
        Me.lbAr_hhvalorizz.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhvalorizz.Location = New System.Drawing.Point(4, 48)
        Me.lbAr_hhvalorizz.Name = "lbAr_hhvalorizz"
        Me.lbAr_hhvalorizz.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhvalorizz.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhvalorizz.Text = "Valorizzazione"
        Me.lbAr_hhvalorizz.UseMnemonic = False
        '
        'cbAr_hhvalorizz
        '
        Me.cbAr_hhvalorizz.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAr_hhvalorizz.Location = New System.Drawing.Point(104, 48)
        Me.cbAr_hhvalorizz.Name = "cbAr_hhvalorizz"
        Me.cbAr_hhvalorizz.Properties.AutoHeight = False
        Me.cbAr_hhvalorizz.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAr_hhvalorizz.Properties.DropDownRows = 30
        Me.cbAr_hhvalorizz.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbAr_hhvalorizz.Size = New System.Drawing.Size(212, 20)
        '
        'edAr_hhcodcont
        '
        Me.edAr_hhcodcont.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcodcont.EditValue = "0"
        Me.edAr_hhcodcont.Location = New System.Drawing.Point(104, 24)
        Me.edAr_hhcodcont.Name = "edAr_hhcodcont"
        Me.edAr_hhcodcont.Properties.Appearance.Options.UseTextOptions = True
        Me.edAr_hhcodcont.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAr_hhcodcont.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcodcont.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcodcont.Properties.AutoHeight = False
        Me.edAr_hhcodcont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcodcont.Properties.MaxLength = 65536
        Me.edAr_hhcodcont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcodcont.Size = New System.Drawing.Size(72, 20)
        '
        'lbXx_hhcodcont
        '
        Me.lbXx_hhcodcont.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_hhcodcont.Location = New System.Drawing.Point(188, 24)
        Me.lbXx_hhcodcont.Name = "lbXx_hhcodcont"
        Me.lbXx_hhcodcont.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.Client
        Me.lbXx_hhcodcont.Size = New System.Drawing.Size(264, 20)
        Me.lbXx_hhcodcont.UseMnemonic = False
        '
        'lbAr_hhcodcont
        '
        Me.lbAr_hhcodcont.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcodcont.Location = New System.Drawing.Point(4, 24)
        Me.lbAr_hhcodcont.Name = "lbAr_hhcodcont"
        Me.lbAr_hhcodcont.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcodcont.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhcodcont.Text = "Codice pallet"
        Me.lbAr_hhcodcont.UseMnemonic = False
        '
        'SolnonexPn15GA
        '
        Me.SolnonexPn15GA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SolnonexPn15GA.Controls.Add(Me.SolnonexFLP15GA)
        Me.SolnonexPn15GA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SolnonexPn15GA.Location = New System.Drawing.Point(0, 0)
        Me.SolnonexPn15GA.Name = "SolnonexPn15GA"
        Me.SolnonexPn15GA.Size = New System.Drawing.Size(1020, 548)
        '
        'edAr_hhcoddbvuotiforn
        '
        Me.edAr_hhcoddbvuotiforn.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAr_hhcoddbvuotiforn.Location = New System.Drawing.Point(104, 192)
        Me.edAr_hhcoddbvuotiforn.Name = "edAr_hhcoddbvuotiforn"
        Me.edAr_hhcoddbvuotiforn.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAr_hhcoddbvuotiforn.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAr_hhcoddbvuotiforn.Properties.AutoHeight = False
        Me.edAr_hhcoddbvuotiforn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAr_hhcoddbvuotiforn.Properties.MaxLength = 65536
        Me.edAr_hhcoddbvuotiforn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAr_hhcoddbvuotiforn.Size = New System.Drawing.Size(176, 20)
        '
        'lbAr_hhcoddbvuotiforn
        '
        Me.lbAr_hhcoddbvuotiforn.BackColor = System.Drawing.Color.Transparent
        Me.lbAr_hhcoddbvuotiforn.Location = New System.Drawing.Point(4, 192)
        Me.lbAr_hhcoddbvuotiforn.Name = "lbAr_hhcoddbvuotiforn"
        Me.lbAr_hhcoddbvuotiforn.SOLNONEXBordeStyle = SytaVan.SOLNONEXLabel.SOLNONEXBorderStyle.LabelBorder
        Me.lbAr_hhcoddbvuotiforn.Size = New System.Drawing.Size(100, 20)
        Me.lbAr_hhcoddbvuotiforn.Text = "Cod. vuoto forn."
        Me.lbAr_hhcoddbvuotiforn.UseMnemonic = False
        '
        'SOLNONEX15ARTI
        '
        Me.Controls.Add(Me.SolnonexPn15GA)
        Me.Name = "SOLNONEX15ARTI"
        Me.Size = New System.Drawing.Size(1020, 548)
        Me.SolnonexFLP15GA.ResumeLayout(False)
        CType(Me.fm15GClassificazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GClassificazione.ResumeLayout(False)
        CType(Me.edAr_hhcodDOPIGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodclassificazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhattocert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodcategoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodvigna.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodsottozona.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GProvenienza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GProvenienza.ResumeLayout(False)
        CType(Me.edAr_hhprovenienza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodzonaviticola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhorigineuve.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodebacchus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GCaratteristiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GCaratteristiche.ResumeLayout(False)
        CType(Me.ckAr_hhannatalotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodpartita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhaltrevarieta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodcolore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodstatofisico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodtenorezucchero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodbiologico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhannata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhpercannata.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GCertificato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GCertificato.ResumeLayout(False)
        CType(Me.edAr_hhdatacertDOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhnumcertDOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GGradi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GGradi.ResumeLayout(False)
        CType(Me.edAr_hhgginvecchiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhgradacid.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhpercIGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhgradalctot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhgradalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhgradalcpot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhmassavolumica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GAccisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GAccisa.ResumeLayout(False)
        CType(Me.edAr_hhcadd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhtaric.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcpa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GIdTelematico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GIdTelematico.ResumeLayout(False)
        CType(Me.edAr_hhidtelematico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GPraticheEnologiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GPraticheEnologiche.ResumeLayout(False)
        CType(Me.grPraticheEnologiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPraticheEnologiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhtrattamento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhmetodoPE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GMenzioniTradizionali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GMenzioniTradizionali.ResumeLayout(False)
        CType(Me.grMenzioniTradizionali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvMenzioniTradizionali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GVarieta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GVarieta.ResumeLayout(False)
        CType(Me.grVarieta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvVarieta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GPaesiProvenienza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GPaesiProvenienza.ResumeLayout(False)
        CType(Me.grPaesiProvenienza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPaesiProvenienza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fm15GAltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fm15GAltro.ResumeLayout(False)
        CType(Me.edAr_hhpercsupdoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhartsupero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAr_hhgruppouva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhtipovinificazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhgradomin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhresa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAr_hhvuoto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodconf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAr_hhvalorizz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAr_hhcodcont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SolnonexPn15GA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolnonexPn15GA.ResumeLayout(False)
        CType(Me.edAr_hhcoddbvuotiforn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
