Imports System.ComponentModel

''' <summary>
''' Dettagli aggiuntivi per gestione D.M. 131/2009
''' </summary>
''' 
Partial Public Class SOLNONEX15ARTI
#Region "Dichiarazioni"
    Inherits SOLNONEXUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three references start as Nothing. The owner must assign them before any code in this
    ''' control reads them, or member access on them throws a NullReferenceException. Being Public
    ''' fields, they can also be replaced by any caller at any time, so code here should not cache
    ''' what they point to.
    ''' </summary>
    Public oCallParams As CallParams
    Public oParent As FRM__CHIL
    Public oCleArti As CLEMGARTI

#End Region

    ''' <summary>
    ''' Every control below is declared WithEvents, so Handles clauses in the other partial files of
    ''' this class stay bound to whatever instance the field holds. Assigning a new control to one
    ''' of these fields moves those handlers to the new instance and detaches them from the old one.
    ''' Renaming a field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents _mainFlowPanel As SytaVan.SOLNONEXFlowLayoutPanel
    Friend WithEvents _cadLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _cadTextBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _ncLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _ncCodeLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _cpaLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _cpaTextBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _supDocPercentBox As SytaVan.SOLNONEXTextBoxNum
    Friend WithEvents _supDocPercentLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _uvaGroupCombo As SytaVan.SOLNONEXComboBox
    Friend WithEvents _uvaGroupLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _emptyCheckBox As SytaVan.SOLNONEXCheckBox
    Friend WithEvents _ppCodeColumn As SytaVan.SOLNONEXGridColumn
    Friend WithEvents _varietyCodeColumn As SytaVan.SOLNONEXGridColumn
    Friend WithEvents _varietyDescColumn As SytaVan.SOLNONEXGridColumn
    Friend WithEvents _mentionCodeColumn As SytaVan.SOLNONEXGridColumn
    Friend WithEvents _practiceCodeColumn As SytaVan.SOLNONEXGridColumn
    Friend WithEvents _alcoholDegreeLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _igpPercentBox As SytaVan.SOLNONEXTextBoxNum
    Friend WithEvents _igpPercentLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _alcoholDegreeBox As SytaVan.SOLNONEXTextBoxNum
    Friend WithEvents _potentialAlcoholBox As SytaVan.SOLNONEXTextBoxNum
    Friend WithEvents _potentialAlcoholLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _certNumberBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _dopIgpDescLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _vineyardCodeBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _subZoneCodeBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _vineyardDescLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _vineyardLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _subZoneDescLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _subZoneLabel As SytaVan.SOLNONEXLabel
    Friend WithEvents _mainPanel As SytaVan.SOLNONEXPanel
    Friend WithEvents _emptyBottlesSupplierBox As SytaVan.SOLNONEXTextBoxStr
    Friend WithEvents _emptyBottlesSupplierLabel As SytaVan.SOLNONEXLabel

End Class
