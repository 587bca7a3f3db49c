Partial Class SOLNONEX15ARTI
    Inherits SOLNONEXUserControl

    Public WithEvents edAr_hhmassavolumica As SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhmassavolumica As SOLNONEXLabel

    Public WithEvents fm15GCertificato As SOLNONEXGroupBox
    Public WithEvents edAr_hhdatacertDOP As SOLNONEXTextBoxData
    Public WithEvents lbAr_hhdatacertDOP As SOLNONEXLabel

    Public WithEvents edAr_hhnumcertDOP As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhNumcertDOP As SOLNONEXLabel

    Public WithEvents fm15GCaratteristiche As SOLNONEXGroupBox
    Public WithEvents edAr_hhaltrevarieta As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhaltrevarieta As SOLNONEXLabel

    Public WithEvents lbAr_hhpercannata As SOLNONEXLabel

    Public WithEvents edAr_hhcodcolore As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhcodcolore As SOLNONEXLabel
    Public WithEvents lbAr_hhcodcolore As SOLNONEXLabel
    Public WithEvents edAr_hhcodstatofisico As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhcodtenorezucchero As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhcodbiologico As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhcodstatofisico As SOLNONEXLabel
    Public WithEvents lbAr_hhcodstatofisico As SOLNONEXLabel
    Public WithEvents lbXx_hhcodtenorezucchero As SOLNONEXLabel
    Public WithEvents lbAr_hhcodtenorezucchero As SOLNONEXLabel
    Public WithEvents lbXx_hhcodbiologico As SOLNONEXLabel
    Public WithEvents lbAr_hhcodbiologico As SOLNONEXLabel

    Public WithEvents edAr_hhannata As SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhannata As SOLNONEXLabel

    Public WithEvents edAr_hhpercannata As SOLNONEXTextBoxNum

    Public WithEvents fm15GClassificazione As SOLNONEXGroupBox
    Public WithEvents edAr_hhcodDOPIGP As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhcodclassificazione As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhattocert As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhcodcategoria As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhcodDOPIGP As SOLNONEXLabel
    Public WithEvents lbAr_hhcodDOPIGP As SOLNONEXLabel
    Public WithEvents lbXx_hhcodclassificazione As SOLNONEXLabel
    Public WithEvents lbAr_hhcodclassificazione As SOLNONEXLabel
    Public WithEvents lbXx_hhattocert As SOLNONEXLabel
    Public WithEvents lbAr_hhattocert As SOLNONEXLabel
    Public WithEvents lbXx_hhcodcategoria As SOLNONEXLabel
    Public WithEvents lbAr_hhcodcategoria As SOLNONEXLabel

    Public WithEvents edAr_hhcodvigna As SOLNONEXTextBoxStr
    Public WithEvents edAr_hhcodsottozona As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhcodvigna As SOLNONEXLabel
    Public WithEvents lbAr_hhcodvigna As SOLNONEXLabel
    Public WithEvents lbXx_hhcodsottozona As SOLNONEXLabel
    Public WithEvents lbAr_hhcodsottozona As SOLNONEXLabel

    Public WithEvents fm15GProvenienza As SOLNONEXGroupBox
    Public WithEvents lbXx_hhcodebacchus As SOLNONEXLabel
    Public WithEvents edAr_hhprovenienza As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhprovenienza As SOLNONEXLabel
    Public WithEvents lbAr_hhprovenienza As SOLNONEXLabel
    Public WithEvents edAr_hhcodzonaviticola As SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhcodzonaviticola As SOLNONEXLabel
    Public WithEvents lbAr_hhcodzonaviticola As SOLNONEXLabel
    Public WithEvents edAr_hhorigineuve As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhorigineuve As SOLNONEXLabel
    Public WithEvents edAr_hhcodebacchus As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhcodebacchus As SOLNONEXLabel

    Public WithEvents SolnonexPn15GA As SOLNONEXPanel

    Public WithEvents edAr_hhcodpartita As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhcodpartita As SOLNONEXLabel

    Public WithEvents ckAr_hhannatalotto As SOLNONEXCheckBox

    Public WithEvents edAr_hhcoddbvuotiforn As SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhcoddbvuotiforn As SOLNONEXLabel

End Class
