<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSevkEmrList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSevkEmrList))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSEVKHARFISID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKEMRTAKIPNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARSTKKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARSTKCINS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARCARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARCARUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEVKHARSIPMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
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
        Me.GridControl1.Size = New System.Drawing.Size(1150, 698)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSEVKHARFISID, Me.colSEVKEMRTAKIPNO, Me.colSEVKHARSTKKOD, Me.colSEVKHARSTKCINS, Me.colSEVKHARMIKTAR, Me.colSEVKHARCARKOD, Me.colSEVKHARCARUNVAN, Me.colSEVKHARSIPMIKTAR})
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
        'colSEVKHARFISID
        '
        Me.colSEVKHARFISID.Caption = "Emir Fiş No"
        Me.colSEVKHARFISID.FieldName = "SEVKHARFISID"
        Me.colSEVKHARFISID.Name = "colSEVKHARFISID"
        Me.colSEVKHARFISID.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "SEVKHARFISID", "{0}")})
        Me.colSEVKHARFISID.Visible = True
        Me.colSEVKHARFISID.VisibleIndex = 0
        Me.colSEVKHARFISID.Width = 73
        '
        'colSEVKEMRTAKIPNO
        '
        Me.colSEVKEMRTAKIPNO.Caption = "Takip No"
        Me.colSEVKEMRTAKIPNO.FieldName = "SEVKEMRTAKIPNO"
        Me.colSEVKEMRTAKIPNO.Name = "colSEVKEMRTAKIPNO"
        Me.colSEVKEMRTAKIPNO.Visible = True
        Me.colSEVKEMRTAKIPNO.VisibleIndex = 1
        Me.colSEVKEMRTAKIPNO.Width = 96
        '
        'colSEVKHARSTKKOD
        '
        Me.colSEVKHARSTKKOD.Caption = "Ürün Kodu"
        Me.colSEVKHARSTKKOD.FieldName = "SEVKHARSTKKOD"
        Me.colSEVKHARSTKKOD.Name = "colSEVKHARSTKKOD"
        Me.colSEVKHARSTKKOD.Visible = True
        Me.colSEVKHARSTKKOD.VisibleIndex = 2
        '
        'colSEVKHARSTKCINS
        '
        Me.colSEVKHARSTKCINS.Caption = "Ürün Cinsi"
        Me.colSEVKHARSTKCINS.FieldName = "SEVKHARSTKCINS"
        Me.colSEVKHARSTKCINS.Name = "colSEVKHARSTKCINS"
        Me.colSEVKHARSTKCINS.Visible = True
        Me.colSEVKHARSTKCINS.VisibleIndex = 3
        '
        'colSEVKHARMIKTAR
        '
        Me.colSEVKHARMIKTAR.Caption = "Emir Miktarı"
        Me.colSEVKHARMIKTAR.DisplayFormat.FormatString = "n2"
        Me.colSEVKHARMIKTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSEVKHARMIKTAR.FieldName = "SEVKHARMIKTAR"
        Me.colSEVKHARMIKTAR.Name = "colSEVKHARMIKTAR"
        Me.colSEVKHARMIKTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SEVKHARMIKTAR", "{0:n2}")})
        Me.colSEVKHARMIKTAR.Visible = True
        Me.colSEVKHARMIKTAR.VisibleIndex = 5
        '
        'colSEVKHARCARKOD
        '
        Me.colSEVKHARCARKOD.FieldName = "SEVKHARCARKOD"
        Me.colSEVKHARCARKOD.Name = "colSEVKHARCARKOD"
        '
        'colSEVKHARCARUNVAN
        '
        Me.colSEVKHARCARUNVAN.Caption = "Müşteri Ünvanı"
        Me.colSEVKHARCARUNVAN.FieldName = "SEVKHARCARUNVAN"
        Me.colSEVKHARCARUNVAN.Name = "colSEVKHARCARUNVAN"
        Me.colSEVKHARCARUNVAN.Visible = True
        Me.colSEVKHARCARUNVAN.VisibleIndex = 4
        Me.colSEVKHARCARUNVAN.Width = 300
        '
        'colSEVKHARSIPMIKTAR
        '
        Me.colSEVKHARSIPMIKTAR.Caption = "Toplam Sipariş Miktarı"
        Me.colSEVKHARSIPMIKTAR.DisplayFormat.FormatString = "n2"
        Me.colSEVKHARSIPMIKTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSEVKHARSIPMIKTAR.FieldName = "SEVKHARSIPMIKTAR"
        Me.colSEVKHARSIPMIKTAR.Name = "colSEVKHARSIPMIKTAR"
        Me.colSEVKHARSIPMIKTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SEVKHARSIPMIKTAR", "{0:n2}")})
        Me.colSEVKHARSIPMIKTAR.Visible = True
        Me.colSEVKHARSIPMIKTAR.VisibleIndex = 6
        Me.colSEVKHARSIPMIKTAR.Width = 79
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yenile"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.Image = My.Resources.Resources.refreshallpivottable_16x16
        Me.BarButtonItem1.ImageOptions.LargeImage = My.Resources.Resources.refreshallpivottable_32x32
        Me.BarButtonItem1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Dışa Ver"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Kapat"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1150, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 722)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1150, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 698)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1150, 24)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 698)
        '
        'FrmSevkEmrList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 722)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = My.Resources.Resources.trackingchanges_trackchanges_16x16
        Me.Name = "FrmSevkEmrList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sevkiyat Emirleri Listesi"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSEVKHARFISID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKEMRTAKIPNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARSTKKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARSTKCINS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARMIKTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARCARKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARCARUNVAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEVKHARSIPMIKTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
