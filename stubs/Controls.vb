' Stand-in for the ERP host's SOLNONEX controls (the host is not rebuilt): Windows Forms controls on the
' DevExpress replacement, with the parameters, data fields and grid actions the module calls.

Namespace SytaVan

    ''' <summary>The host's base of a panel of fields: menu, application object and UI settings.</summary>
    Public Class SOLNONEXUserControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Public oMenu As CLE__MENU
        Public oApp As CLE__APP
        Public Property strNomeCampo As String = ""
        Public Property FreeLayout As Boolean

        ''' <summary>Applies the user's saved layout to the panel; the stand-in keeps no saved layouts.</summary>
        Public Overridable Sub ApplicaConfUI()
        End Sub
    End Class

    ''' <summary>A text field; its caption, lookup name and required flag come from SOLNONEXSetParam*.</summary>
    Public Class SOLNONEXTextBox
        Inherits DevExpress.XtraEditors.ButtonEdit

        Public Property SOLNONEXDbField As String = ""
        Public Property SOLNONEXCaption As String = ""
        Public Property SOLNONEXZoom As String = ""
        Public Property SOLNONEXRichiesto As Boolean
        Public Property SOLNONEXFormato As String = ""
        Public Property SOLNONEXMinimo As Decimal
        Public Property SOLNONEXMassimo As Decimal

        Public Sub SOLNONEXSetParamZoom(ByVal strZoom As String)
            SOLNONEXZoom = strZoom
        End Sub

        Public Sub SOLNONEXSetRichiesto()
            SOLNONEXRichiesto = True
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            If TypeOf FindForm() Is FRM__CHIL Then CType(FindForm(), FRM__CHIL).ScriviValore(Me)
            MyBase.OnValidating(e)
        End Sub
    End Class

    Public Class SOLNONEXTextBoxStr
        Inherits SOLNONEXTextBox

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nMaxLen As Integer, ByVal bNull As Boolean)
            SOLNONEXCaption = strCaption
            MaxLength = nMaxLen
        End Sub

        ''' <summary>A field looked up in a host table: the table number is recorded, the host's lookup dialog is not rebuilt.</summary>
        Public Sub SOLNONEXSetParamTabe(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nTabella As Integer, ByVal bNull As Boolean)
            SOLNONEXCaption = strCaption
            SOLNONEXZoom = nTabella.ToString
        End Sub
    End Class

    Public Class SOLNONEXTextBoxNum
        Inherits SOLNONEXTextBox

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormato As String, ByVal nMaxLen As Integer, ByVal dMin As Decimal, ByVal dMax As Decimal)
            SOLNONEXSetParam(Menu, strCaption, strFormato)
            MaxLength = nMaxLen
            SOLNONEXMinimo = dMin
            SOLNONEXMassimo = dMax
        End Sub

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormato As String)
            SOLNONEXCaption = strCaption
            SOLNONEXFormato = strFormato
        End Sub
    End Class

    Public Class SOLNONEXTextBoxData
        Inherits SOLNONEXTextBox

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal bNull As Boolean)
            SOLNONEXCaption = strCaption
            SOLNONEXFormato = "d"
        End Sub
    End Class

    Public Class SOLNONEXLabel
        Inherits DevExpress.XtraEditors.LabelControl

        Public Enum SOLNONEXBorderStyle
            LabelBorder
            Client
        End Enum

        Public Property SOLNONEXBordeStyle As SOLNONEXBorderStyle
        Public Property SOLNONEXDbField As String = ""
    End Class

    ''' <summary>The data field of a check box: it holds the checked/unchecked values as text.</summary>
    Public Class SOLNONEXCheckText
        Public Property SOLNONEXDbField As String = ""
    End Class

    ''' <summary>A check box stored as text: SOLNONEXValue is the checked or unchecked value of SOLNONEXSetParam.</summary>
    Public Class SOLNONEXCheckBox
        Inherits DevExpress.XtraEditors.CheckEdit

        Public Enum SOLNONEXBorderStyle
            LabelBorder
            Client
        End Enum

        Public Property SOLNONEXBordeStyle As SOLNONEXBorderStyle
        Public ReadOnly Property SOLNONEXText As New SOLNONEXCheckText
        Public Property SOLNONEXValoreChecked As String = "S"
        Public Property SOLNONEXValoreUnchecked As String = "N"

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strChecked As String, ByVal strUnchecked As String)
            Text = strCaption
            SOLNONEXValoreChecked = strChecked
            SOLNONEXValoreUnchecked = strUnchecked
        End Sub

        Public Property SOLNONEXValue As String
            Get
                Return If(Checked, SOLNONEXValoreChecked, SOLNONEXValoreUnchecked)
            End Get
            Set(ByVal value As String)
                Checked = (value = SOLNONEXValoreChecked)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If TypeOf FindForm() Is FRM__CHIL Then CType(FindForm(), FRM__CHIL).ScriviValore(Me)
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class SOLNONEXComboBox
        Inherits DevExpress.XtraEditors.ComboBoxEdit

        Public Property SOLNONEXDbField As String = ""
        Public Property SOLNONEXCaption As String = ""

        Public Sub SOLNONEXSetParam(ByVal strCaption As String)
            SOLNONEXCaption = strCaption
        End Sub

        Protected Overrides Sub OnSelectedValueChanged(ByVal e As EventArgs)
            MyBase.OnSelectedValueChanged(e)
            If TypeOf FindForm() Is FRM__CHIL Then CType(FindForm(), FRM__CHIL).ScriviValore(Me)
        End Sub
    End Class

    Public Class SOLNONEXGroupBox
        Inherits DevExpress.XtraEditors.GroupControl

        Public Property Tile As Boolean
        Public Property TileIndex As Integer
    End Class

    Public Class SOLNONEXPanel
        Inherits DevExpress.XtraEditors.PanelControl

        Public Property FreeLayout As Boolean
        Public Property Manager As Object
        Public Property SOLNONEXAutoScroll As Boolean
    End Class

    Public Class SOLNONEXFlowLayoutPanel
        Inherits FlowLayoutPanel

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strNome As String)
            Name = strNome
        End Sub
    End Class

    Public Class SOLNONEXTabPage
        Inherits DevExpress.XtraTab.XtraTabPage

        Public Property Enable As Boolean = True
    End Class

    ''' <summary>A grid; it is Focused while the focus is inside it (the form's active control is in it).</summary>
    Public Class SOLNONEXGrid
        Inherits DevExpress.XtraGrid.GridControl

        ''' <summary>
        ''' Control.Focused in Windows Forms is true only when the control itself has input focus,
        ''' but this property is also true when a control inside the grid has focus, or when the
        ''' form's chain of active controls reaches the grid or a control inside it. Because it is
        ''' declared with Shadows, it applies only when the grid is reached through the SOLNONEXGrid
        ''' type; through a Control or GridControl reference, the base property is used.
        ''' </summary>
        Public Shadows ReadOnly Property Focused As Boolean
            Get
                If ContainsFocus Then Return True
                Dim ctl As Control = FindForm()
                Do While TypeOf ctl Is ContainerControl
                    ctl = CType(ctl, ContainerControl).ActiveControl
                    If ctl Is Me OrElse (ctl IsNot Nothing AndAlso Contains(ctl)) Then Return True
                Loop
                Return False
            End Get
        End Property
    End Class

    Public Class SOLNONEXGridColumn
        Inherits DevExpress.XtraGrid.Columns.GridColumn

        Public Property Enabled As Boolean = True
        Public Property SOLNONEXZoom As String = ""

        Public Sub SOLNONEXSetParamSTR(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nMaxLen As Integer, ByVal bNull As Boolean)
            Caption = strCaption
            MaxLength = nMaxLen
        End Sub

        Public Sub SOLNONEXSetParamNUM(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormato As String, ByVal nMaxLen As Integer, ByVal dMin As Decimal, ByVal dMax As Decimal)
            Caption = strCaption
            Format = strFormato
            MaxLength = nMaxLen
            Minimum = dMin
            Maximum = dMax
        End Sub

        Public Sub SOLNONEXSetParamZoom(ByVal strZoom As String)
            SOLNONEXZoom = strZoom
        End Sub
    End Class

    ''' <summary>The grid's view: new, delete and restore of the current row of the bound list.</summary>
    Public Class SOLNONEXGridView
        Inherits DevExpress.XtraGrid.Views.Grid.GridView

        Public Property SOLNONEXCaption As String = ""

        Public Sub SOLNONEXSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String)
            SOLNONEXCaption = strCaption
        End Sub

        Private ReadOnly Property Lista As BindingSource
            Get
                Return If(GridControl Is Nothing, Nothing, TryCast(GridControl.DataSource, BindingSource))
            End Get
        End Property

        ''' <summary>Adds an empty row to the bound list and makes it current.</summary>
        Public Sub SOLNONEXNuovo(ByVal strFocusColumn As String)
            Dim dtt As DataTable = If(Lista Is Nothing, Nothing, TryCast(Lista.DataSource, DataTable))
            If dtt Is Nothing Then Exit Sub
            Lista.EndEdit()
            dtt.Rows.Add(dtt.NewRow())
            Lista.Position = Lista.Count - 1
            If strFocusColumn <> "" Then FocusedColumn = Columns(strFocusColumn)
        End Sub

        Public Function SOLNONEXGetCurrentDataRow() As DataRow
            If Lista Is Nothing OrElse Lista.Position < 0 OrElse Lista.Current Is Nothing Then Return Nothing
            Return CType(Lista.Current, DataRowView).Row
        End Function

        Public Function SOLNONEXDeleteRigaCorrente(ByVal dc As BindingSource, ByVal bChiedi As Boolean, ByVal oParam As Object) As Boolean
            If dc Is Nothing OrElse dc.Current Is Nothing Then Return False
            dc.RemoveCurrent()
            Return True
        End Function

        Public Function SOLNONEXRipristinaRigaCorrenteBefore(ByVal dc As BindingSource, ByVal bChiedi As Boolean) As Boolean
            If dc Is Nothing OrElse dc.Current Is Nothing Then Return False
            dc.EndEdit()
            Return True
        End Function

        Public Sub SOLNONEXRipristinaRigaCorrenteAfter()
            If Lista IsNot Nothing Then Lista.ResetBindings(False)
        End Sub
    End Class

End Namespace
