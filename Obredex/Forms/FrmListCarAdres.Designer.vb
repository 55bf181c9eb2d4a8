Namespace ObredexCariForms
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmListCarAdres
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
            Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
            Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
            Me.colADRTIP = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRADRES1 = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRILCE = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRIL = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRULKE = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRTEL1 = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.colADRYETKILI = New DevExpress.XtraGrid.Columns.GridColumn()
            Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
            Me.Bar2 = New DevExpress.XtraBars.Bar()
            Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
            Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
            Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
            Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'GridControl1
            '
            Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridControl1.Location = New System.Drawing.Point(0, 24)
            Me.GridControl1.MainView = Me.GridView1
            Me.GridControl1.Name = "GridControl1"
            Me.GridControl1.Size = New System.Drawing.Size(1000, 426)
            Me.GridControl1.TabIndex = 0
            Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
            '
            'GridView1
            '
            Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
            Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colADRTIP, Me.colADRADRES1, Me.colADRILCE, Me.colADRIL, Me.colADRULKE, Me.colADRTEL1, Me.colADRYETKILI})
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
            'colADRTIP
            '
            Me.colADRTIP.Caption = "Adres No"
            Me.colADRTIP.FieldName = "ADRTIP"
            Me.colADRTIP.Name = "colADRTIP"
            Me.colADRTIP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ADRTIP", "{0}")})
            Me.colADRTIP.Visible = True
            Me.colADRTIP.VisibleIndex = 0
            Me.colADRTIP.Width = 60
            '
            'colADRADRES1
            '
            Me.colADRADRES1.Caption = "Adres"
            Me.colADRADRES1.FieldName = "ADRADRES1"
            Me.colADRADRES1.Name = "colADRADRES1"
            Me.colADRADRES1.Visible = True
            Me.colADRADRES1.VisibleIndex = 1
            Me.colADRADRES1.Width = 300
            '
            'colADRILCE
            '
            Me.colADRILCE.Caption = "İlçe"
            Me.colADRILCE.FieldName = "ADRILCE"
            Me.colADRILCE.Name = "colADRILCE"
            Me.colADRILCE.Visible = True
            Me.colADRILCE.VisibleIndex = 2
            Me.colADRILCE.Width = 110
            '
            'colADRIL
            '
            Me.colADRIL.Caption = "İl"
            Me.colADRIL.FieldName = "ADRIL"
            Me.colADRIL.Name = "colADRIL"
            Me.colADRIL.Visible = True
            Me.colADRIL.VisibleIndex = 3
            Me.colADRIL.Width = 110
            '
            'colADRULKE
            '
            Me.colADRULKE.Caption = "Ülke"
            Me.colADRULKE.FieldName = "ADRULKE"
            Me.colADRULKE.Name = "colADRULKE"
            Me.colADRULKE.Visible = True
            Me.colADRULKE.VisibleIndex = 4
            Me.colADRULKE.Width = 90
            '
            'colADRTEL1
            '
            Me.colADRTEL1.Caption = "Telefon"
            Me.colADRTEL1.FieldName = "ADRTEL1"
            Me.colADRTEL1.Name = "colADRTEL1"
            Me.colADRTEL1.Visible = True
            Me.colADRTEL1.VisibleIndex = 5
            Me.colADRTEL1.Width = 110
            '
            'colADRYETKILI
            '
            Me.colADRYETKILI.Caption = "Yetkili"
            Me.colADRYETKILI.FieldName = "ADRYETKILI"
            Me.colADRYETKILI.Name = "colADRYETKILI"
            Me.colADRYETKILI.Visible = True
            Me.colADRYETKILI.VisibleIndex = 6
            Me.colADRYETKILI.Width = 140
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
            Me.BarButtonItem1.Caption = "Seç"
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
            Me.barDockControlBottom.Location = New System.Drawing.Point(0, 450)
            Me.barDockControlBottom.Manager = Me.BarManager1
            Me.barDockControlBottom.Size = New System.Drawing.Size(1000, 0)
            '
            'barDockControlLeft
            '
            Me.barDockControlLeft.CausesValidation = False
            Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
            Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
            Me.barDockControlLeft.Manager = Me.BarManager1
            Me.barDockControlLeft.Size = New System.Drawing.Size(0, 426)
            '
            'barDockControlRight
            '
            Me.barDockControlRight.CausesValidation = False
            Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
            Me.barDockControlRight.Location = New System.Drawing.Point(1000, 24)
            Me.barDockControlRight.Manager = Me.BarManager1
            Me.barDockControlRight.Size = New System.Drawing.Size(0, 426)
            '
            'FrmListCarAdres
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(1000, 450)
            Me.Controls.Add(Me.GridControl1)
            Me.Controls.Add(Me.barDockControlLeft)
            Me.Controls.Add(Me.barDockControlRight)
            Me.Controls.Add(Me.barDockControlBottom)
            Me.Controls.Add(Me.barDockControlTop)
            Me.Name = "FrmListCarAdres"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Cari Adresleri"
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
        Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
        Friend WithEvents colADRTIP As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRADRES1 As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRILCE As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRIL As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRULKE As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRTEL1 As DevExpress.XtraGrid.Columns.GridColumn
        Friend WithEvents colADRYETKILI As DevExpress.XtraGrid.Columns.GridColumn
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
