' Stand-in for the ERP host around the module (the host program is not rebuilt): its application and menu
' objects, the child form, the article form FRMMGARTI and the article entity CLEMGARTI, doing the host's part
' of starting the form, opening, editing, saving and duplicating an article.
Imports Npgsql

Namespace SytaVan

    ''' <summary>The host's licence data. Demo is never "S": the stand-in gives no demo licence.</summary>
    Public Class CLE__ACTKEY
        Public ReadOnly Property Demo As String = "N"
        Public ReadOnly Property Utenti As Integer = 1
    End Class

    ''' <summary>The application object (oApp). The database is the one of the SYTAVAN_DB setting.</summary>
    Public Class CLE__APP
        Public ReadOnly ActKey As New CLE__ACTKEY
        Public Profilo As String = "ERP"
        Public BUSNET_VERSION As String = "1"
        Public BUSNET_SERVICERELEASE As String = "0"
        Public FormatImporti As String = "#,##0.00"
        Public strConnessione As String = Environment.GetEnvironmentVariable("SYTAVAN_DB")

        ''' <summary>Translation of a text: the stand-in has one language, the text given.</summary>
        Public Function Tr(ByVal oChiamante As Object, ByVal lCodice As Long, ByVal strTesto As String) As String
            Return strTesto
        End Function

        Public Sub MsgBoxErr(ByVal strMessaggio As String)
            MostraMessaggio(strMessaggio)
        End Sub

        Public Sub MsgBoxInfo(ByVal strMessaggio As String)
            MostraMessaggio(strMessaggio)
        End Sub
    End Class

    Public Class CLE__MENU
        Public oApp As CLE__APP

        Public Sub New(ByVal App As CLE__APP)
            oApp = App
        End Sub

        ''' <summary>A setting of the profile from REGEDIT (re_detail program\section[\subsection], re_nomprop key), else the default.</summary>
        Public Function GetSettingBus(ByVal strProgramma As String, ByVal strSezione As String, ByVal strSottosezione As String, ByVal strChiave As String, ByVal strDefault As String, ByVal strDescrizione As String, ByVal strValoreIniziale As String) As String
            Dim strDetail As String = strProgramma & "\" & strSezione & If(strSottosezione = ".", "", "\" & strSottosezione)
            Using conn As New NpgsqlConnection(oApp.strConnessione)
                conn.Open()
                Using cmd As New NpgsqlCommand("SELECT re_valprop FROM regedit WHERE re_profil = @p0 AND re_detail = @p1 AND re_nomprop = @p2", conn)
                    cmd.Parameters.AddWithValue("p0", oApp.Profilo)
                    cmd.Parameters.AddWithValue("p1", strDetail)
                    cmd.Parameters.AddWithValue("p2", strChiave)
                    Dim o As Object = cmd.ExecuteScalar()
                    Return If(o Is Nothing, strDefault, NTSCStr(o))
                End Using
            End Using
        End Function
    End Class

    ''' <summary>The host's child form: menu, application object, entity events and data binding.</summary>
    Public Class FRM__CHIL
        Inherits Form

        Public oMenu As CLE__MENU
        Public oApp As CLE__APP

        Public Sub InitControlsBeginEndInit(ByVal ctl As Control, Optional ByVal bEnd As Boolean = False)
            If bEnd Then ctl.ResumeLayout() Else ctl.SuspendLayout()
        End Sub

        ''' <summary>An event of the entity: one without a type shows its message.</summary>
        Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As SOLNONEXEventArgs)
            If e.TipoEvento = "" AndAlso e.Message <> "" Then oApp.MsgBoxInfo(e.Message)
        End Sub

        Public Sub GctlSetVisEnab(ByVal oItem As Object, ByVal bVisEnab As Boolean)
            If TypeOf oItem Is ToolStripItem Then
                CType(oItem, ToolStripItem).Visible = bVisEnab
                CType(oItem, ToolStripItem).Enabled = bVisEnab
            Else
                CType(oItem, Control).Visible = bVisEnab
                CType(oItem, Control).Enabled = bVisEnab
            End If
        End Sub

        ''' <summary>
        ''' Binds every control inside ctlContenitore whose SOLNONEXDbField names a column of the table of dc
        ''' ("TABLE.column"): text in its format, check boxes by their S/N value, combos by code. A text reaches
        ''' the row when the field is left, a check box or combo when it changes, and only if it differs from the
        ''' row's value last shown in it; after each change of the row every field of dc is read again, so a
        ''' refused value shows again and the descriptions follow.
        ''' </summary>
        Public Sub SOLNONEXFormAddDataBinding(ByVal dc As BindingSource, ByVal ctlContenitore As Control)
            Dim dtt As DataTable = TryCast(dc.DataSource, DataTable)
            If dtt Is Nothing Then Exit Sub
            dcLegato = dc
            mostrati.Clear()
            RemoveHandler dtt.ColumnChanged, AddressOf RileggiCampi
            AddHandler dtt.ColumnChanged, AddressOf RileggiCampi
            LegaControlli(dtt, ctlContenitore)
        End Sub

        Private dcLegato As BindingSource
        Private bRilettura As Boolean
        Private ReadOnly mostrati As New Dictionary(Of Binding, Object)

        Private Sub LegaControlli(ByVal dtt As DataTable, ByVal ctlContenitore As Control)
            For Each ctl As Control In ctlContenitore.Controls
                Dim strCampo As String = "", strProp As String = "Text", strFormato As String = ""
                If TypeOf ctl Is SOLNONEXTextBox Then
                    strCampo = CType(ctl, SOLNONEXTextBox).SOLNONEXDbField
                    strFormato = CType(ctl, SOLNONEXTextBox).SOLNONEXFormato
                ElseIf TypeOf ctl Is SOLNONEXLabel Then
                    strCampo = CType(ctl, SOLNONEXLabel).SOLNONEXDbField
                ElseIf TypeOf ctl Is SOLNONEXCheckBox Then
                    strCampo = CType(ctl, SOLNONEXCheckBox).SOLNONEXText.SOLNONEXDbField
                    strProp = "SOLNONEXValue"
                ElseIf TypeOf ctl Is SOLNONEXComboBox Then
                    strCampo = CType(ctl, SOLNONEXComboBox).SOLNONEXDbField
                    strProp = "SelectedValue"
                End If
                Dim strColonna As String = If(strCampo.ToUpper.StartsWith(dtt.TableName.ToUpper & "."), strCampo.Substring(dtt.TableName.Length + 1), "")
                If dtt.Columns.Contains(strColonna) Then
                    ctl.DataBindings.Clear()
                    Dim b As New Binding(strProp, dcLegato, dtt.Columns(strColonna).ColumnName, True, DataSourceUpdateMode.Never, "", strFormato)
                    If TypeOf ctl Is SOLNONEXTextBoxNum Then AddHandler b.Parse, AddressOf ControllaLimiti
                    b.FormattingEnabled = True ' Mono's Binding drops the constructor's flag
                    AddHandler b.Format, Sub(sender, e) mostrati.Remove(b)
                    AddHandler b.BindingComplete, AddressOf ValoreMostrato
                    ctl.DataBindings.Add(b)
                End If
                LegaControlli(dtt, ctl)
            Next
        End Sub

        ''' <summary>A field left, or a check box or combo changed, writes its value to the row if it differs from the one last shown.</summary>
        Friend Sub ScriviValore(ByVal ctl As Control)
            If bRilettura Then Exit Sub
            For Each b As Binding In ctl.DataBindings
                If mostrati.ContainsKey(b) AndAlso Not Equals(mostrati(b), CallByName(ctl, b.PropertyName, CallType.Get)) Then b.WriteValue()
            Next
        End Sub

        ''' <summary>The value the binding has just shown in its field.</summary>
        Private Sub ValoreMostrato(ByVal sender As Object, ByVal e As BindingCompleteEventArgs)
            If e.BindingCompleteContext = BindingCompleteContext.ControlUpdate Then mostrati(e.Binding) = CallByName(e.Binding.Control, e.Binding.PropertyName, CallType.Get)
        End Sub

        ''' <summary>A number outside the field's bounds is refused: the row keeps its value.</summary>
        Private Sub ControllaLimiti(ByVal sender As Object, ByVal e As ConvertEventArgs)
            Dim b As Binding = CType(sender, Binding)
            Dim ed As SOLNONEXTextBoxNum = CType(b.Control, SOLNONEXTextBoxNum)
            Dim d As Decimal = NTSCDec(e.Value)
            If ed.SOLNONEXMassimo > ed.SOLNONEXMinimo AndAlso (d < ed.SOLNONEXMinimo OrElse d > ed.SOLNONEXMassimo) Then
                e.Value = CType(b.BindingManagerBase.Current, DataRowView)(b.BindingMemberInfo.BindingField)
            End If
        End Sub

        Private Sub RileggiCampi(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
            If bRilettura OrElse dcLegato Is Nothing OrElse dcLegato.Current Is Nothing Then Exit Sub
            bRilettura = True
            Try
                For Each b As Binding In BindingContext(dcLegato).Bindings
                    b.ReadValue()
                Next
            Finally
                bRilettura = False
            End Try
        End Sub
    End Class

    ''' <summary>The host's article form: a tab control with the base page, a toolbar, the article DataSet and its entity.</summary>
    Public Class FRMMGARTI
        Inherits FRM__CHIL

        Public WithEvents tsArti As DevExpress.XtraTab.XtraTabControl
        Public tpArtiBase As DevExpress.XtraTab.XtraTabPage
        Public edAr_conver As SOLNONEXTextBoxNum
        Public tlbMain As ToolStrip
        Public WithEvents tlbRecordNuovo As DevExpress.XtraBars.BarButtonItem
        Public WithEvents tlbRecordCancella As DevExpress.XtraBars.BarButtonItem
        Public WithEvents tlbRecordRipristina As DevExpress.XtraBars.BarButtonItem
        Public dttSmartArt As DataTable
        Public dsArti As New DataSet
        Public dcArti As New BindingSource
        Public oCleArti As CLEMGARTI
        Public strDittaCorrente As String = ""
        Private oSenderEvento As Object
        Private bActivatedFirst As Boolean

        ''' <summary>
        ''' The host's start of the form: with the entity already made, builds the form, InitControls, opens the
        ''' entity on dsArti, binds dcArti to ARTICO, Bindcontrols, then raises FRMMGARTI_Load.
        ''' </summary>
        Public Overridable Sub Init(ByVal Menu As CLE__MENU, ByVal Entita As CLEMGARTI, ByVal strDitta As String)
            oMenu = Menu
            oApp = Menu.oApp
            oCleArti = Entita
            strDittaCorrente = strDitta
            AddHandler oCleArti.RemoteEvent, AddressOf EventoEntity
            InitializeComponent()
            InitControls()
            oCleArti.Apri(strDittaCorrente, dsArti)
            dcArti.DataSource = dsArti.Tables("ARTICO")
            Bindcontrols()
            FRMMGARTI_Load(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The host's opening of an article by its code: Apri, bind again, SetStato1.</summary>
        Public Overridable Function ApriArticolo(ByVal strCodart As String) As Boolean
            oCleArti.strCodartStd = strCodart
            If Not oCleArti.Apri(strDittaCorrente, dsArti) OrElse oCleArti.dtrArtiRow Is Nothing Then Return False
            dcArti.DataSource = dsArti.Tables("ARTICO")
            Bindcontrols()
            Return SetStato1()
        End Function

        Private Sub EventoEntity(ByVal sender As Object, ByRef e As SOLNONEXEventArgs)
            oSenderEvento = sender
            GestisciEventiEntity(sender, e)
        End Sub

        Public Function IsMyThrowRemoteEvent() As Boolean
            Return oSenderEvento IsNot Nothing AndAlso oSenderEvento Is oCleArti
        End Function

        Public Overridable Sub InitializeComponent()
            tsArti = New DevExpress.XtraTab.XtraTabControl With {.Dock = DockStyle.Fill}
            tpArtiBase = New DevExpress.XtraTab.XtraTabPage With {.Text = "Articolo"}
            edAr_conver = New SOLNONEXTextBoxNum With {.Location = New Point(8, 8)}
            tlbMain = New ToolStrip
            tlbRecordNuovo = New DevExpress.XtraBars.BarButtonItem("Nuova riga")
            tlbRecordCancella = New DevExpress.XtraBars.BarButtonItem("Cancella riga")
            tlbRecordRipristina = New DevExpress.XtraBars.BarButtonItem("Ripristina riga")
            dttSmartArt = New DataTable
            tlbMain.Items.AddRange(New ToolStripItem() {tlbRecordNuovo, tlbRecordCancella, tlbRecordRipristina})
            tpArtiBase.Controls.Add(edAr_conver)
            tsArti.TabPages.Add(tpArtiBase)
            Controls.Add(tsArti)
            Controls.Add(tlbMain)
            Text = "Articoli"
            ClientSize = New Size(1040, 640)
        End Sub

        Public Overridable Sub InitControls()
        End Sub

        Public Overridable Sub Bindcontrols()
            edAr_conver.SOLNONEXDbField = "ARTICO.ar_conver"
        End Sub

        Public Overridable Sub FRMMGARTI_Load(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Public Overridable Sub FRMMGARTI_ActivatedFirst(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Private Sub FRMMGARTI_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
            If bActivatedFirst Then Exit Sub
            bActivatedFirst = True
            FRMMGARTI_ActivatedFirst(sender, e)
        End Sub

        Public Overridable Function SetStato1() As Boolean
            Return True
        End Function

        Public Overridable Sub tsArti_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tsArti.SelectedPageChanged
        End Sub

        Public Overridable Sub tlbRecordNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordNuovo.ItemClick
        End Sub

        Public Overridable Sub tlbRecordCancella_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordCancella.ItemClick
        End Sub

        Public Overridable Sub tlbRecordRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordRipristina.ItemClick
        End Sub
    End Class

    ''' <summary>The host's article entity: the article row and DataSet, its column handlers, save and duplicate.</summary>
    Public Class CLEMGARTI

        Public Event RemoteEvent(ByVal sender As Object, ByRef e As SOLNONEXEventArgs)
        Public oMenu As CLE__MENU
        Public oApp As CLE__APP
        Public oCldArti As CLDMGARTI
        Public strDittaCorrente As String = ""
        Public strCodartStd As String = ""
        Public dsShared As DataSet
        Public dsVar1Shared As New DataSet
        Public dtrArtiRow As DataRow
        Public bHasChanges As Boolean
        Public bDuplicazioneInCorso As Boolean
        Public strPrevCelValue As String = ""

        ''' <summary>The host makes the entity with its store before the form's InitControls.</summary>
        Public Overridable Sub Init(ByVal Menu As CLE__MENU, ByVal Cld As CLDMGARTI)
            oMenu = Menu
            oApp = Menu.oApp
            oCldArti = Cld
            oCldArti.Init(oApp)
        End Sub

        Public Sub ThrowRemoteEvent(ByVal e As SOLNONEXEventArgs)
            RaiseEvent RemoteEvent(Me, e)
        End Sub

        ''' <summary>Loads the article strCodartStd into ds; each ARTICO column change goes to BeforeColUpdate_/AfterColUpdate_ + column.</summary>
        Public Overridable Function Apri(ByVal strDitta As String, ByRef ds As DataSet) As Boolean
            strDittaCorrente = strDitta
            If Not oCldArti.GetDataApri(strDitta, "", strCodartStd, ds, "") Then Return False
            dsShared = ds
            AddHandler ds.Tables("ARTICO").ColumnChanging, AddressOf ArticoColumnChanging
            AddHandler ds.Tables("ARTICO").ColumnChanged, AddressOf ArticoColumnChanged
            dtrArtiRow = If(ds.Tables("ARTICO").Rows.Count > 0, ds.Tables("ARTICO").Rows(0), Nothing)
            bHasChanges = False
            Return True
        End Function

        Private Sub ArticoColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
            ChiamaGestore("BeforeColUpdate_", sender, e)
        End Sub

        Private Sub ArticoColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
            bHasChanges = True
            ChiamaGestore("AfterColUpdate_", sender, e)
        End Sub

        Private Sub ChiamaGestore(ByVal strPrefisso As String, ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
            Dim mInfo As Reflection.MethodInfo = Me.GetType().GetMethod(strPrefisso & e.Column.ColumnName.ToLower)
            If mInfo IsNot Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
        End Sub

        ''' <summary>An article can be saved when it has a code.</summary>
        Public Overridable Function TestPreSalva() As Boolean
            If dtrArtiRow IsNot Nothing AndAlso NTSCStr(dtrArtiRow("ar_codart")).Trim <> "" Then Return True
            ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice articolo obbligatorio."))
            Return False
        End Function

        ''' <summary>Writes (or with bDelete removes) the ARTICO row, with the time of the last update.</summary>
        Public Overridable Function Salva(ByVal bDelete As Boolean) As Boolean
            If Not bDelete Then dtrArtiRow("ar_ultagg") = Date.Now
            If Not oCldArti.SalvaArtico(strDittaCorrente, dtrArtiRow, bDelete) Then Return False
            dtrArtiRow.AcceptChanges()
            Return True
        End Function

        ''' <summary>Copies the article row to the new code and saves it as a new article (price lists and the other copies are the host's).</summary>
        Public Overridable Function DuplicaArticolo(ByVal strCodartNew As String, ByVal bListini As Boolean, ByVal bSconti As Boolean, ByVal bProvv As Boolean, ByVal bArtval As Boolean, ByVal bKit As Boolean, ByVal bConai As Boolean, ByVal bArtfasi As Boolean, ByVal bDuplValoriAttributi As Boolean, ByVal bArtcicli As Boolean, ByVal bArtMaga As Boolean, ByVal bDistBas As Boolean, ByVal bDuplicaDistBas As Boolean, ByVal bDuplicaOLE As Boolean, ByVal bDuplicaArtacce As Boolean, ByVal bDuplicaEstensioni As Boolean, ByVal bGAPS As Boolean) As Boolean
            bDuplicazioneInCorso = True
            Try
                dtrArtiRow("ar_codart") = strCodartNew
                dtrArtiRow.AcceptChanges()
                dtrArtiRow.SetAdded()
                strCodartStd = strCodartNew
                Return Salva(False)
            Finally
                bDuplicazioneInCorso = False
            End Try
        End Function

    End Class

    ''' <summary>Stand-in for the activation-key decoder of the licence check: it decodes nothing, so every key is refused.</summary>
    Public Class Chiave15gradi
        Public Shared Function Decodifica(ByVal strChiave As String) As String
            Return ""
        End Function
    End Class

End Namespace
