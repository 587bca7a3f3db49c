Partial Public Class SOLNONEX15ARTI
    Inherits SytaVan.SOLNONEXUserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public WithEvents SolnonexFLP15GA As SytaVan.SOLNONEXFlowLayoutPanel
    Public WithEvents fm15GAccisa As SytaVan.SOLNONEXGroupBox
    Public WithEvents lbAr_hhcadd As SytaVan.SOLNONEXLabel
    Public WithEvents edAr_hhcadd As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhtaric As SytaVan.SOLNONEXLabel
    Public WithEvents edAr_hhtaric As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbNC As SytaVan.SOLNONEXLabel
    Public WithEvents lbXx_hhNC As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhcpa As SytaVan.SOLNONEXLabel
    Public WithEvents edAr_hhcpa As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents fm15GAltro As SytaVan.SOLNONEXGroupBox
    Public WithEvents edAr_hhpercsupdoc As SytaVan.SOLNONEXTextBoxNum
    Public WithEvents edAr_hhartsupero As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhartsupero As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhpercsupdoc As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhartsupero As SytaVan.SOLNONEXLabel
    Public WithEvents cbAr_hhgruppouva As SytaVan.SOLNONEXComboBox
    Public WithEvents edAr_hhtipovinificazione As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhtipovinificazione As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhgruppouva As SytaVan.SOLNONEXLabel
    Public WithEvents edAr_hhgradomin As SytaVan.SOLNONEXTextBoxNum
    Public WithEvents edAr_hhresa As SytaVan.SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhgradomin As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhresa As SytaVan.SOLNONEXLabel
    Public WithEvents ckAr_hhvuoto As SytaVan.SOLNONEXCheckBox
    Public WithEvents edAr_hhcodconf As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbAr_hhcodconf As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhvalorizz As SytaVan.SOLNONEXLabel
    Public WithEvents cbAr_hhvalorizz As SytaVan.SOLNONEXComboBox
    Public WithEvents edAr_hhcodcont As SytaVan.SOLNONEXTextBoxNum
    Public WithEvents lbXx_hhcodcont As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhcodcont As SytaVan.SOLNONEXLabel
    Public WithEvents fm15GPaesiProvenienza As SytaVan.SOLNONEXGroupBox
    Public WithEvents grPaesiProvenienza As SytaVan.SOLNONEXGrid
    Public WithEvents grvPaesiProvenienza As SytaVan.SOLNONEXGridView
    Public WithEvents pp_codart As SytaVan.SOLNONEXGridColumn
    Public WithEvents pp_codhhpp As SytaVan.SOLNONEXGridColumn
    Public WithEvents fm15GVarieta As SytaVan.SOLNONEXGroupBox
    Public WithEvents grVarieta As SytaVan.SOLNONEXGrid
    Public WithEvents grvVarieta As SytaVan.SOLNONEXGridView
    Public WithEvents vr_codart As SytaVan.SOLNONEXGridColumn
    Public WithEvents vr_codhhvr As SytaVan.SOLNONEXGridColumn
    Public WithEvents xx_deshhvr As SytaVan.SOLNONEXGridColumn
    Public WithEvents vr_percentuale As SytaVan.SOLNONEXGridColumn
    Public WithEvents fm15GMenzioniTradizionali As SytaVan.SOLNONEXGroupBox
    Public WithEvents grMenzioniTradizionali As SytaVan.SOLNONEXGrid
    Public WithEvents grvMenzioniTradizionali As SytaVan.SOLNONEXGridView
    Public WithEvents mt_codart As SytaVan.SOLNONEXGridColumn
    Public WithEvents mt_codhhmt As SytaVan.SOLNONEXGridColumn
    Public WithEvents xx_deshhmt As SytaVan.SOLNONEXGridColumn
    Public WithEvents fm15GPraticheEnologiche As SytaVan.SOLNONEXGroupBox
    Public WithEvents grPraticheEnologiche As SytaVan.SOLNONEXGrid
    Public WithEvents grvPraticheEnologiche As SytaVan.SOLNONEXGridView
    Public WithEvents pe_codart As SytaVan.SOLNONEXGridColumn
    Public WithEvents pe_codhhpe As SytaVan.SOLNONEXGridColumn
    Public WithEvents xx_deshhpe As SytaVan.SOLNONEXGridColumn
    Public WithEvents edAr_hhtrattamento As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhtrattamento As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhtrattamento As SytaVan.SOLNONEXLabel
    Public WithEvents edAr_hhmetodoPE As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents lbXx_hhmetodoPE As SytaVan.SOLNONEXLabel
    Public WithEvents lbAr_hhmetodoPE As SytaVan.SOLNONEXLabel
    Public WithEvents fm15GIdTelematico As SytaVan.SOLNONEXGroupBox
    Public WithEvents lbVerificaUM As SOLNONEXLabel
    Public WithEvents edAr_hhidtelematico As SytaVan.SOLNONEXTextBoxStr
    Public WithEvents fm15GGradi As SOLNONEXGroupBox
    Public WithEvents lbAr_hhgradacid As SOLNONEXLabel
    Public WithEvents lbAr_hhgradalc As SOLNONEXLabel
    Public WithEvents edAr_hhgginvecchiam As SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhgginvecchiam As SOLNONEXLabel
    Public WithEvents edAr_hhgradacid As SOLNONEXTextBoxNum
    Public WithEvents edAr_hhpercIGP As SOLNONEXTextBoxNum
    Public WithEvents edAr_hhgradalctot As SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhpercIGP As SOLNONEXLabel
    Public WithEvents lbAr_hhgradalctot As SOLNONEXLabel
    Public WithEvents edAr_hhgradalc As SOLNONEXTextBoxNum
    Public WithEvents edAr_hhgradalcpot As SOLNONEXTextBoxNum
    Public WithEvents lbAr_hhgradalcpot As SOLNONEXLabel
End Class
