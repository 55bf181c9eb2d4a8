<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSevkBekleyenGiris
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSevkBekleyenGiris))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtSiparisTipi = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtSiparisTarihi = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTeslimat = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.grpFatAdr = New DevExpress.XtraEditors.GroupControl()
        Me.txtFatAdrTelNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtFatAdresNo = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtFatAdrIl = New DevExpress.XtraEditors.TextEdit()
        Me.txtFatAdrYetkili = New DevExpress.XtraEditors.TextEdit()
        Me.txtFatAdr1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatAdr2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatAdr3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatAdrIlce = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatAdrUlke = New DevExpress.XtraEditors.TextEdit()
        Me.txtFatPostaKodu = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.grpSevkAdr = New DevExpress.XtraEditors.GroupControl()
        Me.txtSevkAdrTelNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtSevkAdresNo = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtSevkIl = New DevExpress.XtraEditors.TextEdit()
        Me.txtSevkYetkili = New DevExpress.XtraEditors.TextEdit()
        Me.txtSevkAdres = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSevkAdres2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSevkAdres3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSevkIlce = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSevkPostaKodu = New DevExpress.XtraEditors.TextEdit()
        Me.txtSevkUlke = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtSiparisTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiparisTarihi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiparisTarihi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTeslimat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFatAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFatAdr.SuspendLayout()
        CType(Me.txtFatAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdresNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdrIl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdrYetkili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdr1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdr2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdr3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdrIlce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatAdrUlke.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatPostaKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSevkAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSevkAdr.SuspendLayout()
        CType(Me.txtSevkAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkAdresNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkIl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkYetkili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkAdres.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkAdres2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkAdres3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkIlce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkPostaKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSevkUlke.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSiparisTipi
        '
        Me.txtSiparisTipi.Location = New System.Drawing.Point(1263, 7)
        Me.txtSiparisTipi.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSiparisTipi.Name = "txtSiparisTipi"
        Me.txtSiparisTipi.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtSiparisTipi.Properties.Appearance.Options.UseBackColor = True
        Me.txtSiparisTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSiparisTipi.Properties.NullText = "Lütfen Seçim Yapınız ..."
        Me.txtSiparisTipi.Size = New System.Drawing.Size(293, 20)
        Me.txtSiparisTipi.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(1084, 29)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Sipariş Tipi"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 220)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1793, 744)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Liste"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 23)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.GridControl2.Size = New System.Drawing.Size(1789, 719)
        Me.GridControl2.TabIndex = 3
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2, Me.GridView1})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.ColumnPanelRowHeight = 24
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn2, Me.GridColumn4, Me.GridColumn11, Me.GridColumn12})
        Me.GridView2.DetailHeight = 239
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Emir Takip No"
        Me.GridColumn5.FieldName = "SEVKEMRTAKIPNO"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 99
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Ürün Kodu"
        Me.GridColumn6.FieldName = "SEVKHARSTKKOD"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 1
        Me.GridColumn6.Width = 108
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Ürün Cinsi"
        Me.GridColumn7.FieldName = "SEVKHARSTKCINS"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 2
        Me.GridColumn7.Width = 333
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Sipariş Miktarı"
        Me.GridColumn8.DisplayFormat.FormatString = "n2"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "SEVKHARSIPMIKTAR"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        Me.GridColumn8.Width = 96
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Müşteri Kodu"
        Me.GridColumn9.FieldName = "SEVKHARCARKOD"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        Me.GridColumn9.Width = 94
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Müşteri Ünvanı"
        Me.GridColumn10.FieldName = "SEVKHARCARUNVAN"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 4
        Me.GridColumn10.Width = 171
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Ambalaj Miktari"
        Me.GridColumn2.DisplayFormat.FormatString = "n2"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "SEVKHARAMBALAJMIKTAR"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 8
        Me.GridColumn2.Width = 109
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ambalaj Birimi"
        Me.GridColumn4.FieldName = "SEVKHARAMBALAJBRM"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 7
        Me.GridColumn4.Width = 143
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Sevkiyat Miktarı"
        Me.GridColumn11.DisplayFormat.FormatString = "n2"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "SEVKHARMIKTAR"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 6
        Me.GridColumn11.Width = 135
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "SEVKHARID"
        Me.GridColumn12.FieldName = "SEVKHARID"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView1.GridControl = Me.GridControl2
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.CheckBoxSelectorColumnWidth = 35
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Emir Tarihi"
        Me.GridColumn1.FieldName = "SEVKEMRTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 201
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Kullanıcı Kodu"
        Me.GridColumn3.FieldName = "SEVKEMRILKKULKOD"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 215
        '
        'txtSiparisTarihi
        '
        Me.txtSiparisTarihi.EditValue = Nothing
        Me.txtSiparisTarihi.Location = New System.Drawing.Point(1263, 28)
        Me.txtSiparisTarihi.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSiparisTarihi.Name = "txtSiparisTarihi"
        Me.txtSiparisTarihi.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtSiparisTarihi.Properties.Appearance.Options.UseBackColor = True
        Me.txtSiparisTarihi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSiparisTarihi.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSiparisTarihi.Size = New System.Drawing.Size(293, 20)
        Me.txtSiparisTarihi.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(1084, 51)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Sipariş Tarihi"
        '
        'txtTeslimat
        '
        Me.txtTeslimat.Location = New System.Drawing.Point(1263, 50)
        Me.txtTeslimat.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTeslimat.Name = "txtTeslimat"
        Me.txtTeslimat.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtTeslimat.Properties.Appearance.Options.UseBackColor = True
        Me.txtTeslimat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTeslimat.Properties.NullText = "Lütfen Seçim Yapınız ..."
        Me.txtTeslimat.Size = New System.Drawing.Size(293, 20)
        Me.txtTeslimat.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(1084, 72)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(2)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Teslimat Tipi"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.grpFatAdr)
        Me.PanelControl1.Controls.Add(Me.grpSevkAdr)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.txtSiparisTarihi)
        Me.PanelControl1.Controls.Add(Me.txtSiparisTipi)
        Me.PanelControl1.Controls.Add(Me.txtTeslimat)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 24)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1793, 196)
        Me.PanelControl1.TabIndex = 4
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet})
        Me.BarManager1.MaxItemId = 1
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlTop.Size = New System.Drawing.Size(1793, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 964)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1793, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 940)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1793, 24)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 940)
        '
        'grpFatAdr
        '
        Me.grpFatAdr.CaptionImageOptions.Image = CType(resources.GetObject("grpFatAdr.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.grpFatAdr.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpFatAdr.Controls.Add(Me.txtFatAdrTelNo)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdresNo)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdrIl)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdrYetkili)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdr1)
        Me.grpFatAdr.Controls.Add(Me.LabelControl21)
        Me.grpFatAdr.Controls.Add(Me.LabelControl19)
        Me.grpFatAdr.Controls.Add(Me.LabelControl41)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdr2)
        Me.grpFatAdr.Controls.Add(Me.LabelControl42)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdr3)
        Me.grpFatAdr.Controls.Add(Me.LabelControl43)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdrIlce)
        Me.grpFatAdr.Controls.Add(Me.LabelControl44)
        Me.grpFatAdr.Controls.Add(Me.txtFatAdrUlke)
        Me.grpFatAdr.Controls.Add(Me.txtFatPostaKodu)
        Me.grpFatAdr.Controls.Add(Me.LabelControl23)
        Me.grpFatAdr.Controls.Add(Me.LabelControl45)
        Me.grpFatAdr.Controls.Add(Me.LabelControl46)
        Me.grpFatAdr.Controls.Add(Me.LabelControl47)
        Me.grpFatAdr.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.grpFatAdr.Location = New System.Drawing.Point(625, 2)
        Me.grpFatAdr.Name = "grpFatAdr"
        Me.grpFatAdr.Size = New System.Drawing.Size(612, 189)
        Me.grpFatAdr.TabIndex = 5
        Me.grpFatAdr.Text = "Fatura Adresi"
        '
        'txtFatAdrTelNo
        '
        Me.txtFatAdrTelNo.Location = New System.Drawing.Point(410, 5)
        Me.txtFatAdrTelNo.Name = "txtFatAdrTelNo"
        Me.txtFatAdrTelNo.Properties.MaxLength = 40
        Me.txtFatAdrTelNo.Size = New System.Drawing.Size(202, 20)
        Me.txtFatAdrTelNo.TabIndex = 1
        '
        'txtFatAdresNo
        '
        Me.txtFatAdresNo.EnterMoveNextControl = True
        Me.txtFatAdresNo.Location = New System.Drawing.Point(101, 5)
        Me.txtFatAdresNo.Name = "txtFatAdresNo"
        Me.txtFatAdresNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Önceki Adresleri", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtFatAdresNo.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASITEMNO", "Name2", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASKOD", "Name1")})
        Me.txtFatAdresNo.Properties.NullText = "Adres Seçiniz ..."
        Me.txtFatAdresNo.Properties.ShowFooter = False
        Me.txtFatAdresNo.Properties.ShowHeader = False
        Me.txtFatAdresNo.Size = New System.Drawing.Size(242, 20)
        Me.txtFatAdresNo.TabIndex = 0
        '
        'txtFatAdrIl
        '
        Me.txtFatAdrIl.EnterMoveNextControl = True
        Me.txtFatAdrIl.Location = New System.Drawing.Point(101, 161)
        Me.txtFatAdrIl.Name = "txtFatAdrIl"
        Me.txtFatAdrIl.Properties.MaxLength = 80
        Me.txtFatAdrIl.Size = New System.Drawing.Size(242, 20)
        Me.txtFatAdrIl.TabIndex = 8
        '
        'txtFatAdrYetkili
        '
        Me.txtFatAdrYetkili.EnterMoveNextControl = True
        Me.txtFatAdrYetkili.Location = New System.Drawing.Point(101, 31)
        Me.txtFatAdrYetkili.Name = "txtFatAdrYetkili"
        Me.txtFatAdrYetkili.Properties.MaxLength = 80
        Me.txtFatAdrYetkili.Size = New System.Drawing.Size(511, 20)
        Me.txtFatAdrYetkili.TabIndex = 2
        '
        'txtFatAdr1
        '
        Me.txtFatAdr1.EnterMoveNextControl = True
        Me.txtFatAdr1.Location = New System.Drawing.Point(101, 57)
        Me.txtFatAdr1.Name = "txtFatAdr1"
        Me.txtFatAdr1.Properties.MaxLength = 80
        Me.txtFatAdr1.Size = New System.Drawing.Size(511, 20)
        Me.txtFatAdr1.TabIndex = 3
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(350, 8)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl21.TabIndex = 2000000022
        Me.LabelControl21.Text = "Telefon"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(350, 139)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl19.TabIndex = 2000000022
        Me.LabelControl19.Text = "Posta Kodu"
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(34, 138)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl41.TabIndex = 2000000022
        Me.LabelControl41.Text = "Ülke"
        '
        'txtFatAdr2
        '
        Me.txtFatAdr2.EnterMoveNextControl = True
        Me.txtFatAdr2.Location = New System.Drawing.Point(101, 83)
        Me.txtFatAdr2.Name = "txtFatAdr2"
        Me.txtFatAdr2.Properties.MaxLength = 80
        Me.txtFatAdr2.Size = New System.Drawing.Size(511, 20)
        Me.txtFatAdr2.TabIndex = 4
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(350, 164)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl42.TabIndex = 6
        Me.LabelControl42.Text = "İlçe"
        '
        'txtFatAdr3
        '
        Me.txtFatAdr3.EnterMoveNextControl = True
        Me.txtFatAdr3.Location = New System.Drawing.Point(101, 109)
        Me.txtFatAdr3.Name = "txtFatAdr3"
        Me.txtFatAdr3.Properties.MaxLength = 80
        Me.txtFatAdr3.Size = New System.Drawing.Size(511, 20)
        Me.txtFatAdr3.TabIndex = 5
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(34, 164)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl43.TabIndex = 2000000022
        Me.LabelControl43.Text = "İl"
        '
        'txtFatAdrIlce
        '
        Me.txtFatAdrIlce.EnterMoveNextControl = True
        Me.txtFatAdrIlce.Location = New System.Drawing.Point(410, 161)
        Me.txtFatAdrIlce.Name = "txtFatAdrIlce"
        Me.txtFatAdrIlce.Properties.MaxLength = 80
        Me.txtFatAdrIlce.Size = New System.Drawing.Size(202, 20)
        Me.txtFatAdrIlce.TabIndex = 9
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(34, 112)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl44.TabIndex = 2000000022
        Me.LabelControl44.Text = "Adres 3"
        '
        'txtFatAdrUlke
        '
        Me.txtFatAdrUlke.EnterMoveNextControl = True
        Me.txtFatAdrUlke.Location = New System.Drawing.Point(101, 135)
        Me.txtFatAdrUlke.Name = "txtFatAdrUlke"
        Me.txtFatAdrUlke.Properties.MaxLength = 80
        Me.txtFatAdrUlke.Size = New System.Drawing.Size(242, 20)
        Me.txtFatAdrUlke.TabIndex = 6
        '
        'txtFatPostaKodu
        '
        Me.txtFatPostaKodu.EnterMoveNextControl = True
        Me.txtFatPostaKodu.Location = New System.Drawing.Point(410, 136)
        Me.txtFatPostaKodu.Name = "txtFatPostaKodu"
        Me.txtFatPostaKodu.Properties.MaxLength = 80
        Me.txtFatPostaKodu.Size = New System.Drawing.Size(203, 20)
        Me.txtFatPostaKodu.TabIndex = 7
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(34, 34)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl23.TabIndex = 2000000022
        Me.LabelControl23.Text = "Yetkili"
        '
        'LabelControl45
        '
        Me.LabelControl45.Location = New System.Drawing.Point(34, 86)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl45.TabIndex = 2000000022
        Me.LabelControl45.Text = "Adres 2"
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(34, 60)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl46.TabIndex = 2000000022
        Me.LabelControl46.Text = "Adres"
        '
        'LabelControl47
        '
        Me.LabelControl47.Location = New System.Drawing.Point(34, 8)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl47.TabIndex = 2000000022
        Me.LabelControl47.Text = "Adres Seçimi"
        '
        'grpSevkAdr
        '
        Me.grpSevkAdr.CaptionImageOptions.Image = CType(resources.GetObject("grpSevkAdr.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.grpSevkAdr.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpSevkAdr.Controls.Add(Me.txtSevkAdrTelNo)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkAdresNo)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkIl)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkYetkili)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkAdres)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl20)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl18)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl39)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkAdres2)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl14)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkAdres3)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl13)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkIlce)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl12)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkPostaKodu)
        Me.grpSevkAdr.Controls.Add(Me.txtSevkUlke)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl11)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl22)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl24)
        Me.grpSevkAdr.Controls.Add(Me.LabelControl40)
        Me.grpSevkAdr.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.grpSevkAdr.Location = New System.Drawing.Point(5, 2)
        Me.grpSevkAdr.Name = "grpSevkAdr"
        Me.grpSevkAdr.Size = New System.Drawing.Size(614, 189)
        Me.grpSevkAdr.TabIndex = 4
        Me.grpSevkAdr.Text = "Sevk Adresi"
        '
        'txtSevkAdrTelNo
        '
        Me.txtSevkAdrTelNo.Location = New System.Drawing.Point(406, 5)
        Me.txtSevkAdrTelNo.Name = "txtSevkAdrTelNo"
        Me.txtSevkAdrTelNo.Properties.MaxLength = 40
        Me.txtSevkAdrTelNo.Size = New System.Drawing.Size(203, 20)
        Me.txtSevkAdrTelNo.TabIndex = 1
        '
        'txtSevkAdresNo
        '
        Me.txtSevkAdresNo.EnterMoveNextControl = True
        Me.txtSevkAdresNo.Location = New System.Drawing.Point(98, 5)
        Me.txtSevkAdresNo.Name = "txtSevkAdresNo"
        Me.txtSevkAdresNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Önceki Adresleri ", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtSevkAdresNo.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASITEMNO", "Name2", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASKOD", "Name1")})
        Me.txtSevkAdresNo.Properties.NullText = "Adres Seçiniz ..."
        Me.txtSevkAdresNo.Properties.ShowFooter = False
        Me.txtSevkAdresNo.Properties.ShowHeader = False
        Me.txtSevkAdresNo.Size = New System.Drawing.Size(242, 20)
        Me.txtSevkAdresNo.TabIndex = 0
        '
        'txtSevkIl
        '
        Me.txtSevkIl.EnterMoveNextControl = True
        Me.txtSevkIl.Location = New System.Drawing.Point(98, 161)
        Me.txtSevkIl.Name = "txtSevkIl"
        Me.txtSevkIl.Properties.MaxLength = 80
        Me.txtSevkIl.Size = New System.Drawing.Size(242, 20)
        Me.txtSevkIl.TabIndex = 8
        '
        'txtSevkYetkili
        '
        Me.txtSevkYetkili.EnterMoveNextControl = True
        Me.txtSevkYetkili.Location = New System.Drawing.Point(98, 31)
        Me.txtSevkYetkili.Name = "txtSevkYetkili"
        Me.txtSevkYetkili.Properties.MaxLength = 80
        Me.txtSevkYetkili.Size = New System.Drawing.Size(511, 20)
        Me.txtSevkYetkili.TabIndex = 2
        '
        'txtSevkAdres
        '
        Me.txtSevkAdres.EnterMoveNextControl = True
        Me.txtSevkAdres.Location = New System.Drawing.Point(98, 57)
        Me.txtSevkAdres.Name = "txtSevkAdres"
        Me.txtSevkAdres.Properties.MaxLength = 80
        Me.txtSevkAdres.Size = New System.Drawing.Size(511, 20)
        Me.txtSevkAdres.TabIndex = 3
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(346, 8)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl20.TabIndex = 1
        Me.LabelControl20.Text = "Telefon"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(346, 139)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl18.TabIndex = 2000000022
        Me.LabelControl18.Text = "Posta Kodu"
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(32, 138)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl39.TabIndex = 2000000022
        Me.LabelControl39.Text = "Ülke"
        '
        'txtSevkAdres2
        '
        Me.txtSevkAdres2.EnterMoveNextControl = True
        Me.txtSevkAdres2.Location = New System.Drawing.Point(98, 83)
        Me.txtSevkAdres2.Name = "txtSevkAdres2"
        Me.txtSevkAdres2.Properties.MaxLength = 80
        Me.txtSevkAdres2.Size = New System.Drawing.Size(511, 20)
        Me.txtSevkAdres2.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(346, 165)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl14.TabIndex = 6
        Me.LabelControl14.Text = "İlçe"
        '
        'txtSevkAdres3
        '
        Me.txtSevkAdres3.EnterMoveNextControl = True
        Me.txtSevkAdres3.Location = New System.Drawing.Point(98, 109)
        Me.txtSevkAdres3.Name = "txtSevkAdres3"
        Me.txtSevkAdres3.Properties.MaxLength = 80
        Me.txtSevkAdres3.Size = New System.Drawing.Size(511, 20)
        Me.txtSevkAdres3.TabIndex = 5
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(32, 164)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl13.TabIndex = 2000000022
        Me.LabelControl13.Text = "İl"
        '
        'txtSevkIlce
        '
        Me.txtSevkIlce.EnterMoveNextControl = True
        Me.txtSevkIlce.Location = New System.Drawing.Point(406, 161)
        Me.txtSevkIlce.Name = "txtSevkIlce"
        Me.txtSevkIlce.Properties.MaxLength = 80
        Me.txtSevkIlce.Size = New System.Drawing.Size(203, 20)
        Me.txtSevkIlce.TabIndex = 9
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(32, 112)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl12.TabIndex = 2000000022
        Me.LabelControl12.Text = "Adres 3"
        '
        'txtSevkPostaKodu
        '
        Me.txtSevkPostaKodu.EnterMoveNextControl = True
        Me.txtSevkPostaKodu.Location = New System.Drawing.Point(406, 136)
        Me.txtSevkPostaKodu.Name = "txtSevkPostaKodu"
        Me.txtSevkPostaKodu.Properties.MaxLength = 80
        Me.txtSevkPostaKodu.Size = New System.Drawing.Size(203, 20)
        Me.txtSevkPostaKodu.TabIndex = 7
        '
        'txtSevkUlke
        '
        Me.txtSevkUlke.EnterMoveNextControl = True
        Me.txtSevkUlke.Location = New System.Drawing.Point(98, 135)
        Me.txtSevkUlke.Name = "txtSevkUlke"
        Me.txtSevkUlke.Properties.MaxLength = 80
        Me.txtSevkUlke.Size = New System.Drawing.Size(242, 20)
        Me.txtSevkUlke.TabIndex = 6
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(32, 86)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl11.TabIndex = 2000000022
        Me.LabelControl11.Text = "Adres 2"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(32, 34)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl22.TabIndex = 2000000022
        Me.LabelControl22.Text = "Yetkili"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(32, 60)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl24.TabIndex = 2000000022
        Me.LabelControl24.Text = "Adres"
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(32, 8)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl40.TabIndex = 2000000022
        Me.LabelControl40.Text = "Adres Seçimi"
        '
        'FrmSevkBekleyenGiris
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1793, 964)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.LargeImage = CType(resources.GetObject("FrmSevkBekleyenGiris.IconOptions.LargeImage"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmSevkBekleyenGiris"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sipariş Kapama"
        CType(Me.txtSiparisTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiparisTarihi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiparisTarihi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTeslimat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFatAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFatAdr.ResumeLayout(False)
        Me.grpFatAdr.PerformLayout()
        CType(Me.txtFatAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdresNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrIl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrIlce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrUlke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatPostaKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSevkAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSevkAdr.ResumeLayout(False)
        Me.grpSevkAdr.PerformLayout()
        CType(Me.txtSevkAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdresNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkIl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkIlce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkPostaKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkUlke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSiparisTipi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSiparisTarihi As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTeslimat As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Public WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents grpFatAdr As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFatAdrTelNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFatAdresNo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtFatAdrIl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFatAdrYetkili As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFatAdr1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFatAdr2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFatAdr3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFatAdrIlce As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFatAdrUlke As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFatPostaKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSevkAdr As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSevkAdrTelNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSevkAdresNo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtSevkIl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSevkYetkili As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSevkAdres As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSevkAdres2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSevkAdres3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSevkIlce As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSevkPostaKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSevkUlke As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
End Class
