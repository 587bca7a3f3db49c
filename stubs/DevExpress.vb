' Stand-in for DevExpress (Utils, XtraEditors, XtraGrid, XtraTab, XtraBars), which no registry here
' serves: a small working replacement on Windows Forms with only the members the module calls.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    Public Enum CheckStyles
        Standard
        UserDefined
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)

        Public Sub AddRange(ByVal buttons() As EditorButton)
            For Each b As EditorButton In buttons
                Add(b)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>The editor's settings; MaxLength, Caption, TextEditStyle and DropDownRows act on the owner control.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Protected ReadOnly Owner As Control
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New DevExpress.Utils.AppearanceObject
        ''' <summary>
        ''' The appearance, button, check-style and picture settings are only stored in this stub
        ''' and nothing draws them, whereas DevExpress shows the buttons and pictures on the editor.
        ''' </summary>
        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection
        Public Property AutoHeight As Boolean = True
        Public Property CheckStyle As DevExpress.XtraEditors.Controls.CheckStyles
        Public Property PictureChecked As Image
        Public Property PictureUnchecked As Image

        Public Sub New(ByVal owner As Control)
            Me.Owner = owner
        End Sub

        ''' <summary>
        ''' These properties pass through to the owner control by a cast. MaxLength works only when
        ''' the owner is a TextBox, and a ComboBox owner throws InvalidCastException. DevExpress
        ''' keeps each of these settings on the repository item itself.
        ''' </summary>
        Public Property MaxLength As Integer
            Get
                Return CType(Owner, TextBox).MaxLength
            End Get
            Set(ByVal value As Integer)
                CType(Owner, TextBox).MaxLength = value
            End Set
        End Property

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(ByVal value As String)
                Owner.Text = value
            End Set
        End Property

        Public Property TextEditStyle As DevExpress.XtraEditors.Controls.TextEditStyles
            Get
                Return If(CType(Owner, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList, DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor, DevExpress.XtraEditors.Controls.TextEditStyles.Standard)
            End Get
            Set(ByVal value As DevExpress.XtraEditors.Controls.TextEditStyles)
                CType(Owner, ComboBox).DropDownStyle = If(value = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Property DropDownRows As Integer
            Get
                Return CType(Owner, ComboBox).MaxDropDownItems
            End Get
            Set(ByVal value As Integer)
                CType(Owner, ComboBox).MaxDropDownItems = value
            End Set
        End Property

        ''' <summary>
        ''' Empty in this stub, so nothing is suspended between BeginInit and EndInit as DevExpress
        ''' does.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Class ButtonEdit
        Inherits TextBox

        Public ReadOnly Property Properties As Repository.RepositoryItem

        Public Sub New()
            Properties = New Repository.RepositoryItem(Me)
        End Sub

        ''' <summary>
        ''' DevExpress keeps the value object as it was set, but this getter always returns the
        ''' text. Setting Nothing or DBNull reads back as an empty string, and a number reads back
        ''' as its string.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As Repository.RepositoryItem

        Public Sub New()
            Properties = New Repository.RepositoryItem(Me)
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As Repository.RepositoryItem

        Public Sub New()
            Properties = New Repository.RepositoryItem(Me)
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

        Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return If(MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None, DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, DevExpress.XtraEditors.Controls.BorderStyles.Simple)
            End Get
            Set(ByVal value As DevExpress.XtraEditors.Controls.BorderStyles)
                MyBase.BorderStyle = If(value = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class
End Namespace

Namespace DevExpress.XtraGrid
    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    ''' <summary>Shows the rows and columns of its DataSource through the columns of its main view; cells can be edited.</summary>
    Public Class GridControl
        Inherits DataGridView
        Implements ISupportInitialize

        Private _mainView As Views.Base.BaseView
        Public ReadOnly Property ViewCollection As New List(Of Views.Base.BaseView)

        ''' <summary>Rows are added and deleted by the toolbar, not by the grid itself.</summary>
        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
        End Sub

        Public Property MainView As Views.Base.BaseView
            Get
                Return _mainView
            End Get
            Set(ByVal value As Views.Base.BaseView)
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
                SyncColumns()
            End Set
        End Property

        Public Shadows Property DataSource As Object
            Get
                Return MyBase.DataSource
            End Get
            Set(ByVal value As Object)
                MyBase.DataSource = value
                SyncColumns()
            End Set
        End Property

        ''' <summary>Rebuilds the grid's columns from the view's columns: field, caption, width, visibility, read-only, length.</summary>
        Public Sub SyncColumns()
            Dim view As Views.Grid.GridView = TryCast(_mainView, Views.Grid.GridView)
            If view Is Nothing Then Exit Sub
            Columns.Clear()
            For Each gc As Columns.GridColumn In view.Columns
                Dim col As New DataGridViewTextBoxColumn
                col.Name = gc.FieldName
                col.DataPropertyName = gc.FieldName
                col.HeaderText = gc.Caption
                col.Width = Math.Max(gc.Width, 20)
                col.Visible = gc.Visible
                col.ReadOnly = gc.OptionsColumn.ReadOnly
                If gc.MaxLength > 0 Then col.MaxInputLength = gc.MaxLength
                col.DefaultCellStyle.Format = gc.Format
                col.Tag = gc
                col.DisplayIndex = Math.Min(Math.Max(gc.VisibleIndex, 0), Columns.Count)
                Columns.Add(col)
            Next
        End Sub

        ''' <summary>A numeric column refuses a value outside its bounds.</summary>
        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            Dim gc As Columns.GridColumn = TryCast(Columns(e.ColumnIndex).Tag, Columns.GridColumn)
            If gc IsNot Nothing AndAlso gc.Maximum > gc.Minimum AndAlso Not gc.IsInRange(e.FormattedValue) Then e.Cancel = True
            MyBase.OnCellValidating(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property [ReadOnly] As Boolean
        Public Property AllowSort As DevExpress.Utils.DefaultBoolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowFilter As Boolean
    End Class

    Public Class GridColumn
        Inherits Component

        Private _visible As Boolean = True
        Friend View As Views.Grid.GridView
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        ''' <summary>
        ''' VisibleIndex and Visible are independent here, and VisibleIndex defaults to 0. In
        ''' DevExpress a VisibleIndex of -1 hides the column and a hidden column reports -1.
        ''' </summary>
        Public Property VisibleIndex As Integer
        Public Property Width As Integer = 75
        Public Property FilterMode As ColumnFilterMode
        Public Property MaxLength As Integer
        Public Property Format As String = ""
        Public Property Minimum As Decimal
        Public Property Maximum As Decimal
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If View IsNot Nothing AndAlso View.GridControl IsNot Nothing Then View.GridControl.SyncColumns()
            End Set
        End Property

        Public Function IsInRange(ByVal value As Object) As Boolean
            Dim d As Decimal
            If value Is Nothing OrElse value.ToString.Trim = "" Then Return True
            If Not Decimal.TryParse(value.ToString, d) Then Return False
            Return d >= Minimum AndAlso d <= Maximum
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly _view As Views.Grid.GridView

        Public Sub New(ByVal view As Views.Grid.GridView)
            _view = view
        End Sub

        Public Sub AddRange(ByVal cols() As GridColumn)
            For Each c As GridColumn In cols
                c.View = _view
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                For Each c As GridColumn In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property GridControl As GridControl
        Public Property Name As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    ''' <summary>
    ''' These option classes only store their values. In DevExpress they change how the grid looks
    ''' and behaves: NewItemRowPosition, for example, shows a new-item row, which never appears here
    ''' because the grid refuses user-added rows.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean
        Public Property ColumnAutoWidth As Boolean
        Public Property ShowIndicator As Boolean
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property ShowFilterPanelMode As Base.ShowFilterPanelMode
    End Class

    Public Class GridOptions
        Public Property AllowRowSizing As Boolean
        Public Property AllowFilterEditor As Boolean
        Public Property EnterMoveNextColumn As Boolean
        Public Property UseTabKey As Boolean
        Public Property EnableAppearanceFocusedRow As Boolean
    End Class

    Public Class GridView
        Inherits Base.BaseView

        Public ReadOnly Property Columns As Columns.GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptions
        Public ReadOnly Property OptionsFilter As New GridOptions
        Public ReadOnly Property OptionsNavigation As New GridOptions
        Public ReadOnly Property OptionsSelection As New GridOptions
        Public Property ActiveFilterEnabled As Boolean
        Public Property Enabled As Boolean = True

        Public Sub New()
            Columns = New Columns.GridColumnCollection(Me)
        End Sub

        Public Property FocusedColumn As Columns.GridColumn
            Get
                If GridControl Is Nothing OrElse GridControl.CurrentCell Is Nothing Then Return Nothing
                Return TryCast(GridControl.Columns(GridControl.CurrentCell.ColumnIndex).Tag, Columns.GridColumn)
            End Get
            Set(ByVal value As Columns.GridColumn)
                If GridControl Is Nothing OrElse GridControl.CurrentRow Is Nothing OrElse value Is Nothing OrElse Not value.Visible Then Exit Property
                GridControl.CurrentCell = GridControl.CurrentRow.Cells(value.FieldName)
            End Set
        End Property

        Public Property LeftCoord As Integer
            Get
                Return If(GridControl Is Nothing, 0, GridControl.HorizontalScrollingOffset)
            End Get
            Set(ByVal value As Integer)
                If GridControl IsNot Nothing Then GridControl.HorizontalScrollingOffset = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraTab
    ''' <summary>
    ''' DevExpress also passes the previous page (PrevPage) in these arguments. This stub carries
    ''' only the newly selected page, or Nothing when that tab is not an XtraTabPage.
    ''' </summary>
    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Page As XtraTabPage

        Public Sub New(ByVal page As XtraTabPage)
            Me.Page = page
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl

        Public Event SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(TryCast(SelectedTab, XtraTabPage)))
        End Sub
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New DevExpress.Utils.AppearanceObject
    End Class

    ''' <summary>A page whose Visible hides or shows its tab in the owning tab control.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private _pageVisible As Boolean = True
        Private _owner As TabControl
        Public ReadOnly Property Appearance As New PageAppearance

        ''' <summary>
        ''' This stands in for DevExpress PageVisible by taking the tab out of the owner's TabPages.
        ''' A page shown again is appended at the end rather than put back in its former place. A
        ''' page hidden before it has a TabControl parent still shows once it is added.
        ''' </summary>
        Public Shadows Property Visible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(ByVal value As Boolean)
                If TypeOf Parent Is TabControl Then _owner = CType(Parent, TabControl)
                If value = _pageVisible Then Exit Property
                _pageVisible = value
                If _owner Is Nothing Then Exit Property
                If value Then _owner.TabPages.Add(Me) Else _owner.TabPages.Remove(Me)
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraBars
    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Item As BarItem

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class BarItem
        Inherits ToolStripButton

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Public Sub New(ByVal caption As String)
            MyBase.New(caption)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Sub New(ByVal caption As String)
            MyBase.New(caption)
        End Sub
    End Class
End Namespace
