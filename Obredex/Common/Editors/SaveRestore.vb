Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Editors
    ''' <summary>
    ''' Keeps each user's grid layouts: column order, width and visibility, by field name. A
    ''' layout lives in the layout folder in a small XML file named after the user code and the key.
    ''' </summary>
    Public Class SaveRestore
        Private Klasor As String
        Private KulKod As String

        Public Sub New(ByVal LayoutPath As String, ByVal _KulKod As String)
            Klasor = If(LayoutPath, "").Trim
            KulKod = If(_KulKod, "").Trim
        End Sub

        ''' <summary>
        ''' Restores the saved layout of View now and saves it again when the form that holds the
        ''' grid closes. Without a layout folder nothing is kept.
        ''' </summary>
        Public Sub EventObject(ByVal View As GridView, ByVal Anahtar As String)
            If View Is Nothing OrElse Klasor = "" Then Exit Sub
            Dim Duzen As New Duzen With {.View = View, .Dosya = DosyaAdi(Anahtar)}
            Try
                Duzen.Yukle()
            Catch ex As Exception
                ' A missing or broken file leaves the designer's layout.
            End Try
            Duzen.FormaBagla()
        End Sub

        Private Function DosyaAdi(ByVal Anahtar As String) As String
            Dim Ad As String = KulKod & "_" & If(Anahtar, "")
            For Each c In Path.GetInvalidFileNameChars()
                Ad = Ad.Replace(c, "_"c)
            Next
            Return Path.Combine(Klasor, Ad & ".xml")
        End Function

        ''' <summary>One grid view with its layout file.</summary>
        Private Class Duzen
            Public View As GridView
            Public Dosya As String
            Private Form As Form

            Private Shared Function Tablo() As System.Data.DataTable
                Dim Dt As New System.Data.DataTable("Layout")
                Dt.Columns.Add("FieldName", GetType(String))
                Dt.Columns.Add("VisibleIndex", GetType(Integer))
                Dt.Columns.Add("Width", GetType(Integer))
                Dt.Columns.Add("Visible", GetType(Boolean))
                Return Dt
            End Function

            Private Function Kolon(ByVal Alan As String) As GridColumn
                For Each Clm As GridColumn In View.Columns
                    If Clm.FieldName = Alan Then Return Clm
                Next
                Return Nothing
            End Function

            Public Sub Yukle()
                If Not File.Exists(Dosya) Then Exit Sub
                Dim Dt = Tablo()
                Dt.ReadXml(Dosya)
                ' Widths and hidden columns first; then the visible ones in their saved order, so
                ' that each VisibleIndex lands where it was.
                For Each Row As DataRow In Dt.Rows
                    Dim Clm = Kolon(Row("FieldName").ToString)
                    If Clm Is Nothing Then Continue For
                    Clm.Width = CInt(Row("Width"))
                    If Not CBool(Row("Visible")) Then Clm.Visible = False
                Next
                For Each Row As DataRow In Dt.Select("Visible = True", "VisibleIndex ASC")
                    Dim Clm = Kolon(Row("FieldName").ToString)
                    If Clm Is Nothing Then Continue For
                    Clm.Visible = True
                    Clm.VisibleIndex = CInt(Row("VisibleIndex"))
                Next
            End Sub

            Public Sub Kaydet()
                Dim Dt = Tablo()
                For Each Clm As GridColumn In View.Columns
                    If String.IsNullOrEmpty(Clm.FieldName) Then Continue For
                    Dt.Rows.Add(Clm.FieldName, Clm.VisibleIndex, Clm.Width, Clm.Visible)
                Next
                Dim Yer = Path.GetDirectoryName(Dosya)
                If Not Directory.Exists(Yer) Then Directory.CreateDirectory(Yer)
                Dt.WriteXml(Dosya, XmlWriteMode.WriteSchema)
            End Sub

            ''' <summary>
            ''' Hooks the closing of the grid's form; while the grid has no form yet, waits for
            ''' its parent to change.
            ''' </summary>
            Public Sub FormaBagla()
                Dim Grid = View.GridControl
                If Grid Is Nothing OrElse Form IsNot Nothing Then Exit Sub
                Dim Frm = Grid.FindForm()
                If Frm Is Nothing Then
                    RemoveHandler Grid.ParentChanged, AddressOf Grid_ParentChanged
                    AddHandler Grid.ParentChanged, AddressOf Grid_ParentChanged
                    Exit Sub
                End If
                RemoveHandler Grid.ParentChanged, AddressOf Grid_ParentChanged
                Form = Frm
                AddHandler Form.FormClosing, AddressOf Form_FormClosing
            End Sub

            Private Sub Grid_ParentChanged(ByVal sender As Object, ByVal e As EventArgs)
                FormaBagla()
            End Sub

            Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
                Try
                    If Not e.Cancel Then Kaydet()
                Catch ex As Exception
                    ' A layout that cannot be written must not stop the form from closing.
                End Try
            End Sub
        End Class
    End Class
End Namespace
