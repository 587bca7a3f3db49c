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

End Class
