Partial Class FROMGARTI
  Inherits FRMMGARTI

#Region "Xtra designer"
  Public WithEvents SolnonexTabPage15Gradi As SOLNONEXTabPage
  Public WithEvents SolnonexPanel15Gradi As SOLNONEXPanel
  Public WithEvents ce15Arti As SOLNONEX15ARTI

  Public Overrides Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGARTI))
    MyBase.InitializeComponent()

    Me.SolnonexTabPage15Gradi = New SOLNONEXTabPage
    Me.SolnonexPanel15Gradi = New SOLNONEXPanel
    Me.ce15Arti = New SOLNONEX15ARTI
    CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SolnonexTabPage15Gradi.SuspendLayout()
    CType(Me.SolnonexPanel15Gradi, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SolnonexPanel15Gradi.SuspendLayout()
    Me.SuspendLayout()

    '
    ' ce15Arti
    '
    Me.ce15Arti.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ce15Arti.FreeLayout = True
    Me.ce15Arti.Location = New System.Drawing.Point(0, 0)
    Me.ce15Arti.MinimumSize = New System.Drawing.Size(504, 294)
    Me.ce15Arti.Name = "ce15Arti"
    Me.ce15Arti.Size = New System.Drawing.Size(802, 294)
    Me.ce15Arti.strNomeCampo = ""
    Me.ce15Arti.TabIndex = 0
    '
    'SolnonexPanel15Gradi
    '
    Me.SolnonexPanel15Gradi.AllowDrop = True
    Me.SolnonexPanel15Gradi.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.SolnonexPanel15Gradi.Appearance.Options.UseBackColor = True
    Me.SolnonexPanel15Gradi.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.SolnonexPanel15Gradi.Controls.Add(Me.ce15Arti)
    Me.SolnonexPanel15Gradi.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SolnonexPanel15Gradi.FreeLayout = False
    Me.SolnonexPanel15Gradi.Location = New System.Drawing.Point(0, 0)
    Me.SolnonexPanel15Gradi.Manager = Nothing
    Me.SolnonexPanel15Gradi.Name = "SolnonexPanel15Gradi"
    Me.SolnonexPanel15Gradi.SOLNONEXAutoScroll = False
    Me.SolnonexPanel15Gradi.Size = New System.Drawing.Size(802, 301)
    Me.SolnonexPanel15Gradi.TabIndex = 0
    '
    'SolnonexTabPage15Gradi
    '
    Me.SolnonexTabPage15Gradi.AllowDrop = True
    Me.SolnonexTabPage15Gradi.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!)
    Me.SolnonexTabPage15Gradi.Appearance.Header.Options.UseFont = True
    Me.SolnonexTabPage15Gradi.Controls.Add(Me.SolnonexPanel15Gradi)
    Me.SolnonexTabPage15Gradi.Enable = True
    Me.SolnonexTabPage15Gradi.Name = "SolnonexTabPage15Gradi"
    Me.SolnonexTabPage15Gradi.Size = New System.Drawing.Size(802, 301)
    Me.SolnonexTabPage15Gradi.Text = "15&Gradi"
    '
    'tsArti
    '
    Me.tsArti.TabPages.Add(Me.SolnonexTabPage15Gradi)
    CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SolnonexTabPage15Gradi.ResumeLayout(False)
    CType(Me.SolnonexPanel15Gradi, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SolnonexPanel15Gradi.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
