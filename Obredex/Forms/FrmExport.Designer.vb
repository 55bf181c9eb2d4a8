Namespace ObredexForms
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmExport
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
            Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
            Me.txtDosya = New DevExpress.XtraEditors.TextEdit()
            Me.btnGozat = New DevExpress.XtraEditors.SimpleButton()
            Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
            CType(Me.txtDosya.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'LabelControl1
            '
            Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
            Me.LabelControl1.Name = "LabelControl1"
            Me.LabelControl1.Size = New System.Drawing.Size(46, 13)
            Me.LabelControl1.TabIndex = 0
            Me.LabelControl1.Text = "Dosya Adı"
            '
            'txtDosya
            '
            Me.txtDosya.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtDosya.Location = New System.Drawing.Point(76, 12)
            Me.txtDosya.Name = "txtDosya"
            Me.txtDosya.Size = New System.Drawing.Size(390, 20)
            Me.txtDosya.TabIndex = 1
            '
            'btnGozat
            '
            Me.btnGozat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnGozat.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btnGozat.Location = New System.Drawing.Point(472, 11)
            Me.btnGozat.Name = "btnGozat"
            Me.btnGozat.Size = New System.Drawing.Size(30, 22)
            Me.btnGozat.TabIndex = 2
            Me.btnGozat.Text = "..."
            '
            'btnKaydet
            '
            Me.btnKaydet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnKaydet.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btnKaydet.Location = New System.Drawing.Point(402, 44)
            Me.btnKaydet.Name = "btnKaydet"
            Me.btnKaydet.Size = New System.Drawing.Size(100, 26)
            Me.btnKaydet.TabIndex = 3
            Me.btnKaydet.Text = "Kaydet"
            '
            'FrmExport
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(514, 82)
            Me.Controls.Add(Me.btnKaydet)
            Me.Controls.Add(Me.btnGozat)
            Me.Controls.Add(Me.txtDosya)
            Me.Controls.Add(Me.LabelControl1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.KeyPreview = True
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "FrmExport"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Dışa Ver"
            CType(Me.txtDosya.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtDosya As DevExpress.XtraEditors.TextEdit
        Friend WithEvents btnGozat As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
    End Class
End Namespace
