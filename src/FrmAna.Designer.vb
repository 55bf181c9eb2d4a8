<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAna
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKalemListe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSevkEmirleri = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSevkBekleyen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUretimTakip = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUretimStok = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGC = New System.Windows.Forms.ComboBox()
        Me.cmbTeslim = New System.Windows.Forms.ComboBox()
        Me.txtCarKod = New DevExpress.XtraEditors.TextEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKalemListe, Me.btnSevkEmirleri, Me.btnSevkBekleyen, Me.btnUretimTakip, Me.btnUretimStok, Me.btnKapat})
        Me.BarManager1.MainMenu = Me.Bar1
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main menu"
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnKalemListe), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSevkEmirleri), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSevkBekleyen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUretimTakip), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUretimStok), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKapat)})
        Me.Bar1.Text = "Main menu"
        '
        'btnKalemListe
        '
        Me.btnKalemListe.Caption = "Sipariş Kalemleri"
        Me.btnKalemListe.Name = "btnKalemListe"
        '
        'btnSevkEmirleri
        '
        Me.btnSevkEmirleri.Caption = "Sevkiyat Emirleri"
        Me.btnSevkEmirleri.Name = "btnSevkEmirleri"
        '
        'btnSevkBekleyen
        '
        Me.btnSevkBekleyen.Caption = "Sevk Bekleyen Giriş"
        Me.btnSevkBekleyen.Name = "btnSevkBekleyen"
        '
        'btnUretimTakip
        '
        Me.btnUretimTakip.Caption = "Üretim Bildirimi (Takip No)"
        Me.btnUretimTakip.Name = "btnUretimTakip"
        '
        'btnUretimStok
        '
        Me.btnUretimStok.Caption = "Üretim Bildirimi (Stok)"
        Me.btnUretimStok.Name = "btnUretimStok"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(900, 24)
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 44)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Yön"
        '
        'cmbGC
        '
        Me.cmbGC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGC.Items.AddRange(New Object() {"Tümü", "Alış", "Satış"})
        Me.cmbGC.Location = New System.Drawing.Point(120, 40)
        Me.cmbGC.Name = "cmbGC"
        Me.cmbGC.Size = New System.Drawing.Size(200, 21)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 72)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Teslim Durumu"
        '
        'cmbTeslim
        '
        Me.cmbTeslim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeslim.Items.AddRange(New Object() {"Bekliyor", "Teslim Edildi", "Tümü"})
        Me.cmbTeslim.Location = New System.Drawing.Point(120, 68)
        Me.cmbTeslim.Name = "cmbTeslim"
        Me.cmbTeslim.Size = New System.Drawing.Size(200, 21)
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 100)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Cari Kodu"
        '
        'txtCarKod
        '
        Me.txtCarKod.Location = New System.Drawing.Point(120, 96)
        Me.txtCarKod.Name = "txtCarKod"
        Me.txtCarKod.Size = New System.Drawing.Size(200, 20)
        '
        'FrmAna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 140)
        Me.Controls.Add(Me.txtCarKod)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.cmbTeslim)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cmbGC)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmAna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TeldaLio"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnKalemListe As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSevkEmirleri As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSevkBekleyen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUretimTakip As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUretimStok As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbGC As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTeslim As System.Windows.Forms.ComboBox
    Friend WithEvents txtCarKod As DevExpress.XtraEditors.TextEdit
End Class
