Namespace ObredexOrderForms
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmSiparis
        Inherits DevExpress.XtraEditors.XtraForm

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
            Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
            Me.txtRefNo = New DevExpress.XtraEditors.TextEdit()
            Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
            Me.txtTarih = New DevExpress.XtraEditors.TextEdit()
            Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
            Me.txtTipi = New DevExpress.XtraEditors.TextEdit()
            Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
            Me.txtCarKod = New DevExpress.XtraEditors.TextEdit()
            Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
            Me.txtCarUnvan = New DevExpress.XtraEditors.TextEdit()
            Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
            Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
            Me.colSIPHARSIRANO = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARTAKIPNO = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARSTKKOD = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARSTKCINS = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARSTKBRM = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colSIPHARTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
            Me.Bar2 = New DevExpress.XtraBars.Bar()
            Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
            Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
            Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
            CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupControl1.SuspendLayout()
            CType(Me.txtRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtTarih.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'GroupControl1
            '
            Me.GroupControl1.Controls.Add(Me.LabelControl1)
            Me.GroupControl1.Controls.Add(Me.txtRefNo)
            Me.GroupControl1.Controls.Add(Me.LabelControl2)
            Me.GroupControl1.Controls.Add(Me.txtTarih)
            Me.GroupControl1.Controls.Add(Me.LabelControl3)
            Me.GroupControl1.Controls.Add(Me.txtTipi)
            Me.GroupControl1.Controls.Add(Me.LabelControl4)
            Me.GroupControl1.Controls.Add(Me.txtCarKod)
            Me.GroupControl1.Controls.Add(Me.LabelControl5)
            Me.GroupControl1.Controls.Add(Me.txtCarUnvan)
            Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
            Me.GroupControl1.Location = New System.Drawing.Point(0, 24)
            Me.GroupControl1.Name = "GroupControl1"
            Me.GroupControl1.Size = New System.Drawing.Size(1000, 86)
            Me.GroupControl1.TabIndex = 0
            Me.GroupControl1.Text = "Sipariş Bilgileri"
            '
            'LabelControl1
            '
            Me.LabelControl1.Location = New System.Drawing.Point(12, 31)
            Me.LabelControl1.Name = "LabelControl1"
            Me.LabelControl1.Size = New System.Drawing.Size(60, 13)
            Me.LabelControl1.TabIndex = 0
            Me.LabelControl1.Text = "Sipariş No"
            '
            'txtRefNo
            '
            Me.txtRefNo.EnterMoveNextControl = True
            Me.txtRefNo.Location = New System.Drawing.Point(92, 28)
            Me.txtRefNo.Name = "txtRefNo"
            Me.txtRefNo.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
            Me.txtRefNo.Properties.Appearance.Options.UseBackColor = True
            Me.txtRefNo.Size = New System.Drawing.Size(120, 20)
            Me.txtRefNo.TabIndex = 1
            '
            'LabelControl2
            '
            Me.LabelControl2.Location = New System.Drawing.Point(260, 31)
            Me.LabelControl2.Name = "LabelControl2"
            Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
            Me.LabelControl2.TabIndex = 2
            Me.LabelControl2.Text = "Tarih"
            '
            'txtTarih
            '
            Me.txtTarih.EnterMoveNextControl = True
            Me.txtTarih.Location = New System.Drawing.Point(340, 28)
            Me.txtTarih.Name = "txtTarih"
            Me.txtTarih.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
            Me.txtTarih.Properties.Appearance.Options.UseBackColor = True
            Me.txtTarih.Size = New System.Drawing.Size(120, 20)
            Me.txtTarih.TabIndex = 3
            '
            'LabelControl3
            '
            Me.LabelControl3.Location = New System.Drawing.Point(508, 31)
            Me.LabelControl3.Name = "LabelControl3"
            Me.LabelControl3.Size = New System.Drawing.Size(60, 13)
            Me.LabelControl3.TabIndex = 4
            Me.LabelControl3.Text = "Sipariş Tipi"
            '
            'txtTipi
            '
            Me.txtTipi.EnterMoveNextControl = True
            Me.txtTipi.Location = New System.Drawing.Point(588, 28)
            Me.txtTipi.Name = "txtTipi"
            Me.txtTipi.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
            Me.txtTipi.Properties.Appearance.Options.UseBackColor = True
            Me.txtTipi.Size = New System.Drawing.Size(80, 20)
            Me.txtTipi.TabIndex = 5
            '
            'LabelControl4
            '
            Me.LabelControl4.Location = New System.Drawing.Point(12, 57)
            Me.LabelControl4.Name = "LabelControl4"
            Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
            Me.LabelControl4.TabIndex = 6
            Me.LabelControl4.Text = "Müşteri Kodu"
            '
            'txtCarKod
            '
            Me.txtCarKod.EnterMoveNextControl = True
            Me.txtCarKod.Location = New System.Drawing.Point(92, 54)
            Me.txtCarKod.Name = "txtCarKod"
            Me.txtCarKod.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
            Me.txtCarKod.Properties.Appearance.Options.UseBackColor = True
            Me.txtCarKod.Size = New System.Drawing.Size(120, 20)
            Me.txtCarKod.TabIndex = 7
            '
            'LabelControl5
            '
            Me.LabelControl5.Location = New System.Drawing.Point(260, 57)
            Me.LabelControl5.Name = "LabelControl5"
            Me.LabelControl5.Size = New System.Drawing.Size(60, 13)
            Me.LabelControl5.TabIndex = 8
            Me.LabelControl5.Text = "Müşteri Ünvanı"
            '
            'txtCarUnvan
            '
            Me.txtCarUnvan.EnterMoveNextControl = True
            Me.txtCarUnvan.Location = New System.Drawing.Point(340, 54)
            Me.txtCarUnvan.Name = "txtCarUnvan"
            Me.txtCarUnvan.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
            Me.txtCarUnvan.Properties.Appearance.Options.UseBackColor = True
            Me.txtCarUnvan.Size = New System.Drawing.Size(500, 20)
            Me.txtCarUnvan.TabIndex = 9
            '
            'GridControl1
            '
            Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridControl1.Location = New System.Drawing.Point(0, 110)
            Me.GridControl1.MainView = Me.GridView1
            Me.GridControl1.Name = "GridControl1"
            Me.GridControl1.Size = New System.Drawing.Size(1000, 490)
            Me.GridControl1.TabIndex = 1
            Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
            '
            'GridView1
            '
            Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
            Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSIPHARSIRANO, Me.colSIPHARTAKIPNO, Me.colSIPHARSTKKOD, Me.colSIPHARSTKCINS, Me.colSIPHARMIKTAR, Me.colSIPHARSTKBRM, Me.colSIPHARFIYAT, Me.colSIPHARTUTAR})
            Me.GridView1.GridControl = Me.GridControl1
            Me.GridView1.Name = "GridView1"
            Me.GridView1.OptionsBehavior.Editable = False
            Me.GridView1.OptionsView.ColumnAutoWidth = False
            Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
            Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
            Me.GridView1.OptionsView.ShowAutoFilterRow = True
            Me.GridView1.OptionsView.ShowFooter = True
            Me.GridView1.OptionsView.ShowGroupPanel = False
            Me.GridView1.OptionsView.ShowIndicator = False
            '
            'colSIPHARSIRANO
            '
            Me.colSIPHARSIRANO.Caption = "Sıra"
            Me.colSIPHARSIRANO.FieldName = "SIPHARSIRANO"
            Me.colSIPHARSIRANO.Name = "colSIPHARSIRANO"
            Me.colSIPHARSIRANO.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "SIPHARSIRANO", "{0}")})
            Me.colSIPHARSIRANO.Visible = True
            Me.colSIPHARSIRANO.VisibleIndex = 0
            Me.colSIPHARSIRANO.Width = 45
            '
            'colSIPHARTAKIPNO
            '
            Me.colSIPHARTAKIPNO.Caption = "Takip No"
            Me.colSIPHARTAKIPNO.FieldName = "SIPHARTAKIPNO"
            Me.colSIPHARTAKIPNO.Name = "colSIPHARTAKIPNO"
            Me.colSIPHARTAKIPNO.Visible = True
            Me.colSIPHARTAKIPNO.VisibleIndex = 1
            Me.colSIPHARTAKIPNO.Width = 100
            '
            'colSIPHARSTKKOD
            '
            Me.colSIPHARSTKKOD.Caption = "Ürün Kodu"
            Me.colSIPHARSTKKOD.FieldName = "SIPHARSTKKOD"
            Me.colSIPHARSTKKOD.Name = "colSIPHARSTKKOD"
            Me.colSIPHARSTKKOD.Visible = True
            Me.colSIPHARSTKKOD.VisibleIndex = 2
            Me.colSIPHARSTKKOD.Width = 120
            '
            'colSIPHARSTKCINS
            '
            Me.colSIPHARSTKCINS.Caption = "Ürün Cinsi"
            Me.colSIPHARSTKCINS.FieldName = "SIPHARSTKCINS"
            Me.colSIPHARSTKCINS.Name = "colSIPHARSTKCINS"
            Me.colSIPHARSTKCINS.Visible = True
            Me.colSIPHARSTKCINS.VisibleIndex = 3
            Me.colSIPHARSTKCINS.Width = 300
            '
            'colSIPHARMIKTAR
            '
            Me.colSIPHARMIKTAR.Caption = "Miktar"
            Me.colSIPHARMIKTAR.DisplayFormat.FormatString = "n2"
            Me.colSIPHARMIKTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.colSIPHARMIKTAR.FieldName = "SIPHARMIKTAR"
            Me.colSIPHARMIKTAR.Name = "colSIPHARMIKTAR"
            Me.colSIPHARMIKTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SIPHARMIKTAR", "{0:n2}")})
            Me.colSIPHARMIKTAR.Visible = True
            Me.colSIPHARMIKTAR.VisibleIndex = 4
            Me.colSIPHARMIKTAR.Width = 80
            '
            'colSIPHARSTKBRM
            '
            Me.colSIPHARSTKBRM.Caption = "Birim"
            Me.colSIPHARSTKBRM.FieldName = "SIPHARSTKBRM"
            Me.colSIPHARSTKBRM.Name = "colSIPHARSTKBRM"
            Me.colSIPHARSTKBRM.Visible = True
            Me.colSIPHARSTKBRM.VisibleIndex = 5
            Me.colSIPHARSTKBRM.Width = 60
            '
            'colSIPHARFIYAT
            '
            Me.colSIPHARFIYAT.Caption = "Fiyat"
            Me.colSIPHARFIYAT.DisplayFormat.FormatString = "n2"
            Me.colSIPHARFIYAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.colSIPHARFIYAT.FieldName = "SIPHARFIYAT"
            Me.colSIPHARFIYAT.Name = "colSIPHARFIYAT"
            Me.colSIPHARFIYAT.Visible = True
            Me.colSIPHARFIYAT.VisibleIndex = 6
            Me.colSIPHARFIYAT.Width = 90
            '
            'colSIPHARTUTAR
            '
            Me.colSIPHARTUTAR.Caption = "Tutar"
            Me.colSIPHARTUTAR.DisplayFormat.FormatString = "n2"
            Me.colSIPHARTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.colSIPHARTUTAR.FieldName = "SIPHARTUTAR"
            Me.colSIPHARTUTAR.Name = "colSIPHARTUTAR"
            Me.colSIPHARTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SIPHARTUTAR", "{0:n2}")})
            Me.colSIPHARTUTAR.Visible = True
            Me.colSIPHARTUTAR.VisibleIndex = 7
            Me.colSIPHARTUTAR.Width = 100
            '
            'BarManager1
            '
            Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
            Me.BarManager1.DockControls.Add(Me.barDockControlTop)
            Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
            Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
            Me.BarManager1.DockControls.Add(Me.barDockControlRight)
            Me.BarManager1.Form = Me
            Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2})
            Me.BarManager1.MainMenu = Me.Bar2
            Me.BarManager1.MaxItemId = 2
            '
            'Bar2
            '
            Me.Bar2.BarName = "Main menu"
            Me.Bar2.DockCol = 0
            Me.Bar2.DockRow = 0
            Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
            Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
            Me.Bar2.OptionsBar.AllowQuickCustomization = False
            Me.Bar2.OptionsBar.DrawDragBorder = False
            Me.Bar2.OptionsBar.MultiLine = True
            Me.Bar2.OptionsBar.UseWholeRow = True
            Me.Bar2.Text = "Main menu"
            '
            'BarButtonItem1
            '
            Me.BarButtonItem1.Caption = "Dışa Ver"
            Me.BarButtonItem1.Id = 0
            Me.BarButtonItem1.Name = "BarButtonItem1"
            '
            'BarButtonItem2
            '
            Me.BarButtonItem2.Caption = "Kapat"
            Me.BarButtonItem2.Id = 1
            Me.BarButtonItem2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
            Me.BarButtonItem2.Name = "BarButtonItem2"
            '
            'barDockControlTop
            '
            Me.barDockControlTop.CausesValidation = False
            Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
            Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
            Me.barDockControlTop.Manager = Me.BarManager1
            Me.barDockControlTop.Size = New System.Drawing.Size(1000, 24)
            '
            'barDockControlBottom
            '
            Me.barDockControlBottom.CausesValidation = False
            Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.barDockControlBottom.Location = New System.Drawing.Point(0, 600)
            Me.barDockControlBottom.Manager = Me.BarManager1
            Me.barDockControlBottom.Size = New System.Drawing.Size(1000, 0)
            '
            'barDockControlLeft
            '
            Me.barDockControlLeft.CausesValidation = False
            Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
            Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
            Me.barDockControlLeft.Manager = Me.BarManager1
            Me.barDockControlLeft.Size = New System.Drawing.Size(0, 576)
            '
            'barDockControlRight
            '
            Me.barDockControlRight.CausesValidation = False
            Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
            Me.barDockControlRight.Location = New System.Drawing.Point(1000, 24)
            Me.barDockControlRight.Manager = Me.BarManager1
            Me.barDockControlRight.Size = New System.Drawing.Size(0, 576)
            '
            'FrmSiparis
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(1000, 600)
            Me.Controls.Add(Me.GridControl1)
            Me.Controls.Add(Me.GroupControl1)
            Me.Controls.Add(Me.barDockControlLeft)
            Me.Controls.Add(Me.barDockControlRight)
            Me.Controls.Add(Me.barDockControlBottom)
            Me.Controls.Add(Me.barDockControlTop)
            Me.Name = "FrmSiparis"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Sipariş"
            CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupControl1.ResumeLayout(False)
            Me.GroupControl1.PerformLayout()
            CType(Me.txtRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtTarih.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
        Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtRefNo As DevExpress.XtraEditors.TextEdit
        Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtTarih As DevExpress.XtraEditors.TextEdit
        Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtTipi As DevExpress.XtraEditors.TextEdit
        Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtCarKod As DevExpress.XtraEditors.TextEdit
        Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtCarUnvan As DevExpress.XtraEditors.TextEdit
        Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
        Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
        Friend WithEvents colSIPHARSIRANO As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARTAKIPNO As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARSTKKOD As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARSTKCINS As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARMIKTAR As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARSTKBRM As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARFIYAT As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colSIPHARTUTAR As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
        Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
        Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    End Class
End Namespace
