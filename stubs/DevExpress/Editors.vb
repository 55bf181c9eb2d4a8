' Stands in for DevExpress: the XtraEditors controls the forms use (XtraForm, TextEdit, ButtonEdit,
' DateEdit, LookUpEdit, SimpleButton, LabelControl, PanelControl, GroupControl), built on
' System.Windows.Forms.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Enum ImageAlignToText
        None
        LeftTop
        LeftCenter
        LeftBottom
        RightTop
        RightCenter
        RightBottom
        TopLeft
        TopCenter
        TopRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    ''' <summary>
    ''' A form with IconOptions. The bar managers bound to it (BarManager.Form) get every key first,
    ''' in ProcessCmdKey, so an item's ItemShortcut fires wherever the focus is on the form.
    ''' </summary>
    Public Class XtraForm
        Inherits Form

        Friend ReadOnly BarManagers As New List(Of XtraBars.BarManager)

        Public Sub New()
            IconOptions = New FormIconOptions(Me)
        End Sub

        Public ReadOnly Property IconOptions As FormIconOptions

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            For Each Manager In BarManagers.ToArray()
                If Manager.ProcessShortcut(keyData) Then Return True
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    ''' <summary>The form's icon, made from Image (or LargeImage when there is no Image).</summary>
    Public Class FormIconOptions
        Private ReadOnly Owner As Form
        Private _image, _largeImage As Image

        Friend Sub New(ByVal owner As Form)
            Me.Owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                ApplyIcon()
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _largeImage
            End Get
            Set(value As Image)
                _largeImage = value
                ApplyIcon()
            End Set
        End Property

        Private Sub ApplyIcon()
            Dim Source = If(_image, _largeImage)
            If Source Is Nothing Then Exit Sub
            Try
                Using Bmp As New Bitmap(Source, 32, 32)
                    Owner.Icon = Icon.FromHandle(Bmp.GetHicon())
                End Using
            Catch ex As Exception
                ' A platform without icon handles keeps the default icon.
            End Try
        End Sub
    End Class

    ''' <summary>Base of the editors: EditValue, Properties and the Enter key.</summary>
    Public MustInherit Class BaseEdit
        Inherits Control

        Friend _props As RepositoryItem
        ''' <summary>Set when the user changed the value; an in-place grid editor writes back only then.</summary>
        Friend IsModified As Boolean

        Public MustOverride Property EditValue As Object

        Public Property EnterMoveNextControl As Boolean

        Friend Sub AttachProperties(ByVal item As RepositoryItem)
            _props = item
            item.OwnerEdit = Me
            ApplyProperties()
        End Sub

        Friend Overridable Sub ApplyProperties()
        End Sub

        ''' <summary>Enter and Escape are raised as KeyDown; an unhandled Enter moves on when EnterMoveNextControl.</summary>
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter OrElse keyData = Keys.Escape Then
                Dim E As New KeyEventArgs(keyData)
                OnKeyDown(E)
                If E.Handled Then Return True
                If keyData = Keys.Enter AndAlso EnterMoveNextControl AndAlso Parent IsNot Nothing Then
                    Parent.SelectNextControl(Me, True, True, True, True)
                    Return True
                End If
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function
    End Class

    ''' <summary>
    ''' A text box. EditValue is what the text means: a Decimal under a numeric mask, otherwise the
    ''' text itself; the box shows EditValue through DisplayFormat (or the mask), and NullText when
    ''' there is no value.
    ''' </summary>
    Public Class TextEdit
        Inherits BaseEdit

        Friend ReadOnly Box As New TextBox
        Private _value As Object
        Private Dirty, Updating, ShowingNull As Boolean
        Private TextColor As Color = SystemColors.WindowText

        Public Sub New()
            Box.BorderStyle = BorderStyle.FixedSingle
            Box.Dock = DockStyle.Fill
            Controls.Add(Box)
            Size = New Size(100, 20)
            AddHandler Box.TextChanged, AddressOf Box_TextChanged
            AddHandler Box.Enter, AddressOf Box_Enter
            AddHandler Box.Leave, AddressOf Box_Leave
            AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Box.KeyPress, AddressOf Box_KeyPress
            AttachProperties(CreateProperties())
        End Sub

        Friend Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(_props, RepositoryItemTextEdit)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                If Dirty Then
                    _value = ParseText(Box.Text)
                    Dirty = False
                End If
                Return _value
            End Get
            Set(value As Object)
                _value = value
                Dirty = False
                ShowValue()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If Box Is Nothing OrElse ShowingNull Then Return ""
                Return Box.Text
            End Get
            Set(value As String)
                If Box Is Nothing Then Exit Property
                EditValue = ParseText(If(value, ""))
            End Set
        End Property

        ''' <summary>The text for a value; Nothing shows NullText.</summary>
        Friend Overridable Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim P = Properties
            If P.DisplayFormat.FormatType <> FormatType.None Then Return P.DisplayFormat.GetDisplayText(value)
            Dim Mask = P.MaskSettings.Mask
            ' UseMaskAsDisplayFormat is never read here: a numeric mask formats the text whenever
            ' DisplayFormat is unset. DevExpress uses the mask for the text shown out of focus
            ' only when UseMaskAsDisplayFormat is True.
            If P.MaskSettings.IsNumeric AndAlso Mask <> "" AndAlso FormatInfo.IsNumber(value) Then
                Return DirectCast(value, IFormattable).ToString(Mask, CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The value for a text.</summary>
        Friend Overridable Function ParseText(ByVal text As String) As Object
            Dim Mask = Properties.MaskSettings
            If Not Mask.IsNumeric Then Return text
            If text.Trim() = "" Then Return If(Mask.AllowNull, Nothing, CObj(0D))
            Dim D As Decimal
            If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, D) Then Return D
            Return Nothing
        End Function

        Friend Sub ShowValue()
            Updating = True
            Try
                Dim T = FormatValue(_value)
                If T Is Nothing AndAlso Properties.NullText <> "" AndAlso Not Box.Focused Then
                    Box.Text = Properties.NullText
                    Box.ForeColor = SystemColors.GrayText
                    ShowingNull = True
                Else
                    Box.Text = If(T, "")
                    Box.ForeColor = TextColor
                    ShowingNull = False
                End If
            Finally
                Updating = False
            End Try
        End Sub

        Friend Overrides Sub ApplyProperties()
            Dim P = Properties
            Box.BackColor = If(P.Appearance.BackColor.IsEmpty, SystemColors.Window, P.Appearance.BackColor)
            TextColor = If(P.Appearance.ForeColor.IsEmpty, SystemColors.WindowText, P.Appearance.ForeColor)
            Select Case P.Appearance.TextOptions.HAlignment
                Case HorzAlignment.Far : Box.TextAlign = HorizontalAlignment.Right
                Case HorzAlignment.Center : Box.TextAlign = HorizontalAlignment.Center
                Case Else : Box.TextAlign = HorizontalAlignment.Left
            End Select
            ' A MaxLength of 0 limits the text to 32767 characters here, while in DevExpress 0
            ' means no limit.
            Box.MaxLength = If(P.MaxLength > 0, P.MaxLength, 32767)
            If TypeOf P Is RepositoryItemMemoEdit Then
                Box.Multiline = True
                Box.WordWrap = True
                Box.ScrollBars = ScrollBars.Vertical
            End If
            ShowValue()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Updating Then Exit Sub
            Dirty = True
            IsModified = True
            ShowingNull = False
        End Sub

        Private Sub Box_Enter(ByVal sender As Object, ByVal e As EventArgs)
            If Not ShowingNull Then Exit Sub
            Updating = True
            Box.Text = ""
            Box.ForeColor = TextColor
            ShowingNull = False
            Updating = False
        End Sub

        Private Sub Box_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If Dirty Then
                _value = ParseText(Box.Text)
                Dirty = False
            End If
            ShowValue()
        End Sub

        Private Sub Box_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            ' Keys are filtered only one character at a time, so input such as two decimal
            ' separators gets through and later parses to Nothing. DevExpress's numeric mask
            ' rejects such input while the user types.
            If Not Properties.MaskSettings.IsNumeric OrElse Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Exit Sub
            Dim Nf = CultureInfo.CurrentCulture.NumberFormat
            Dim C = e.KeyChar.ToString()
            If C <> Nf.NumberDecimalSeparator AndAlso C <> Nf.NumberGroupSeparator AndAlso C <> Nf.NegativeSign Then e.Handled = True
        End Sub
    End Class

    ''' <summary>A text box with buttons; a click on one raises ButtonClick with that button.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        ' Filled from ApplyProperties, which the base constructor already calls.
        Private ButtonControls As List(Of Button)

        Friend Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(_props, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>The Properties' ButtonClick: in a grid cell the repository item's handlers run.</summary>
        Public Custom Event ButtonClick As ButtonPressedEventHandler
            AddHandler(value As ButtonPressedEventHandler)
                AddHandler Properties.ButtonClick, value
            End AddHandler
            RemoveHandler(value As ButtonPressedEventHandler)
                RemoveHandler Properties.ButtonClick, value
            End RemoveHandler
            RaiseEvent(sender As Object, e As ButtonPressedEventArgs)
                Properties.RaiseButtonClick(sender, e)
            End RaiseEvent
        End Event

        Public Sub PerformClick(ByVal button As EditorButton)
            If button IsNot Nothing Then OnButtonClick(button)
        End Sub

        Friend Overridable Sub OnButtonClick(ByVal button As EditorButton)
            Properties.RaiseButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If ButtonControls Is Nothing Then ButtonControls = New List(Of Button)
            For Each B In ButtonControls
                Controls.Remove(B)
                B.Dispose()
            Next
            ButtonControls.Clear()
            ' Docked right in collection order: the last button ends up rightmost.
            For Each Eb In Properties.Buttons
                If Not Eb.Visible Then Continue For
                Dim B As New EditorButtonControl With {.Dock = DockStyle.Right, .Width = If(Eb.Width > 0, Eb.Width, 20), .Enabled = Eb.Enabled, .Tag = Eb, .Image = Eb.ImageOptions.Image}
                If B.Image Is Nothing Then B.Glyph = If(Eb.Caption <> "", Eb.Caption, Eb.Kind.ToString())
                AddHandler B.Click, Sub(s, e) PerformClick(DirectCast(DirectCast(s, Control).Tag, EditorButton))
                Controls.Add(B)
                ButtonControls.Add(B)
            Next
        End Sub

        ''' <summary>A button's Shortcut (Alt+Enter and the like) clicks it while the editor has the focus.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            For Each Eb In Properties.Buttons
                If Eb.Shortcut IsNot Nothing AndAlso Eb.Shortcut.Key <> Keys.None AndAlso Eb.Shortcut.Key = keyData AndAlso Eb.Enabled Then
                    PerformClick(Eb)
                    Return True
                End If
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>A button that Tab skips, drawing its kind's glyph (an arrow, dots) or its caption.</summary>
        Private Class EditorButtonControl
            Inherits Button

            Public Glyph As String = ""

            Public Sub New()
                TabStop = False
            End Sub

            Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim C = New Point(Width \ 2, Height \ 2)
                Using Brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                    Select Case Glyph
                        Case "Combo", "DropDown"
                            e.Graphics.FillPolygon(Brush, {New Point(C.X - 4, C.Y - 2), New Point(C.X + 4, C.Y - 2), New Point(C.X, C.Y + 3)})
                        Case "Ellipsis"
                            For i = -1 To 1
                                e.Graphics.FillRectangle(Brush, C.X + i * 4 - 1, C.Y + 2, 2, 2)
                            Next
                        Case ""
                        Case Else
                            TextRenderer.DrawText(e.Graphics, Glyph, Font, ClientRectangle, Brush.Color, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
                    End Select
                End Using
            End Sub
        End Class
    End Class

    ''' <summary>A date box: EditValue is a Date (or Nothing); the Combo button opens a calendar.</summary>
    Public Class DateEdit
        Inherits ButtonEdit

        Friend Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(_props, RepositoryItemDateEdit)
            End Get
        End Property

        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If TypeOf value Is Date AndAlso Properties.DisplayFormat.FormatType = FormatType.None Then
                Return CDate(value).ToString("d", CultureInfo.CurrentCulture)
            End If
            Return MyBase.FormatValue(value)
        End Function

        Friend Overrides Function ParseText(ByVal text As String) As Object
            Dim D As Date
            ' Text that is not a date gives Nothing here, so leaving the box with bad text clears
            ' the value. DevExpress instead reports the text as an invalid value.
            If Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, D) Then Return D
            Return Nothing
        End Function

        Friend Overrides Sub OnButtonClick(ByVal button As EditorButton)
            MyBase.OnButtonClick(button)
            If (button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.DropDown) AndAlso IsHandleCreated AndAlso Visible Then
                Dim Calendar As New MonthCalendar With {.MaxSelectionCount = 1}
                If TypeOf EditValue Is Date Then Calendar.SetDate(CDate(EditValue))
                Dim Drop As New ToolStripDropDown
                Drop.Items.Add(New ToolStripControlHost(Calendar))
                AddHandler Calendar.DateSelected, Sub(s, e)
                                                      EditValue = e.Start
                                                      IsModified = True
                                                      Drop.Close()
                                                  End Sub
                Drop.Show(Me, New Point(0, Height))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' A lookup: EditValue is the ValueMember of the chosen row of Properties.DataSource, the box
    ''' shows its DisplayMember; the Combo button opens the list.
    ''' </summary>
    Public Class LookUpEdit
        Inherits ButtonEdit

        Public Sub New()
            ' Typing is blocked, so a value can be chosen only from the popup. DevExpress's
            ' LookUpEdit by default lets the user type to search the list.
            Box.ReadOnly = True
        End Sub

        Friend Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(_props, RepositoryItemLookUpEdit)
            End Get
        End Property

        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim Row = Properties.FindRow(value)
            If Row Is Nothing Then Return Nothing
            Return Convert.ToString(ListHelper.GetValue(Row, Properties.DisplayMember), CultureInfo.CurrentCulture)
        End Function

        Friend Overrides Function ParseText(ByVal text As String) As Object
            Dim Items = ListHelper.ToList(Properties.DataSource)
            If Items Is Nothing Then Return Nothing
            For Each Item In Items
                If Convert.ToString(ListHelper.GetValue(Item, Properties.DisplayMember), CultureInfo.CurrentCulture) = text Then
                    Return ListHelper.GetValue(Item, Properties.ValueMember)
                End If
            Next
            Return Nothing
        End Function

        Friend Overrides Sub OnButtonClick(ByVal button As EditorButton)
            MyBase.OnButtonClick(button)
            If (button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.DropDown) AndAlso IsHandleCreated AndAlso Visible Then ShowPopup()
        End Sub

        Private Sub ShowPopup()
            Dim Items = ListHelper.ToList(Properties.DataSource)
            If Items Is Nothing Then Exit Sub
            Dim Shown = Properties.Columns.Where(Function(c) c.Visible).Select(Function(c) c.FieldName).ToList()
            If Shown.Count = 0 Then Shown.Add(Properties.DisplayMember)
            ' One menu item a row: Mono's ListBox throws on clicks in a popup.
            Dim Drop As New ToolStripDropDownMenu With {.ShowImageMargin = False}
            For Each Item In Items
                Dim Satir = Item
                Dim Metin = String.Join("   ", Shown.Select(Function(f) Convert.ToString(ListHelper.GetValue(Satir, f), CultureInfo.CurrentCulture)))
                Drop.Items.Add(New ToolStripMenuItem(Metin, Nothing, Sub()
                                                                       EditValue = ListHelper.GetValue(Satir, Properties.ValueMember)
                                                                       IsModified = True
                                                                   End Sub))
            Next
            Drop.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Inherits ImageOptions

        Private ReadOnly Owner As Button
        Private _alignment As ImageAlignToText

        Friend Sub New(ByVal owner As Button)
            Me.Owner = owner
            Changed = AddressOf Apply
        End Sub

        Public Property ImageToTextAlignment As ImageAlignToText
            Get
                Return _alignment
            End Get
            Set(value As ImageAlignToText)
                _alignment = value
                Apply()
            End Set
        End Property

        Private Sub Apply()
            Owner.Image = Image
            Dim Name = _alignment.ToString()
            If Name.StartsWith("Top") Then
                Owner.TextImageRelation = TextImageRelation.ImageAboveText
            ElseIf Name.StartsWith("Bottom") Then
                Owner.TextImageRelation = TextImageRelation.TextAboveImage
            ElseIf Name.StartsWith("Right") Then
                Owner.TextImageRelation = TextImageRelation.TextBeforeImage
            Else
                Owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
        End Sub

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
    End Class

    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    ''' <summary>A panel with a thin border.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.FromArgb(200, 200, 205), ButtonBorderStyle.Solid)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A panel with a caption bar (its Text and CaptionImageOptions.Image) at the top or left, and
    ''' CustomHeaderButtons in the bar; a click on one raises CustomButtonClick.
    ''' </summary>
    Public Class GroupControl
        Inherits PanelControl

        Private Const HeaderSize As Integer = 21
        Private _showCaption As Boolean = True
        Private _captionLocation As Locations

        Public Sub New()
            CaptionImageOptions.Changed = AddressOf Invalidate
            UpdatePadding()
        End Sub

        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property CustomHeaderButtons As New List(Of IBaseButton)
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        Public Property GroupStyle As GroupStyle
        Public Event CustomButtonClick As BaseButtonEventHandler

        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
                UpdatePadding()
            End Set
        End Property

        Public Property CaptionLocation As Locations
            Get
                Return _captionLocation
            End Get
            Set(value As Locations)
                _captionLocation = value
                UpdatePadding()
            End Set
        End Property

        Private ReadOnly Property CaptionLeft As Boolean
            Get
                Return _captionLocation = Locations.Left
            End Get
        End Property

        Private Sub UpdatePadding()
            If Not _showCaption Then
                Padding = New Padding(2)
            ElseIf CaptionLeft Then
                Padding = New Padding(HeaderSize + 2, 2, 2, 2)
            Else
                Padding = New Padding(2, HeaderSize + 2, 2, 2)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Private Function CaptionFont() As Font
            Return New Font(Font, FontStyle.Bold)
        End Function

        ''' <summary>Where the header buttons sit (top caption only): after the text, or at the right end.</summary>
        Private Function ButtonBounds() As List(Of KeyValuePair(Of GroupBoxButton, Rectangle))
            Dim Result As New List(Of KeyValuePair(Of GroupBoxButton, Rectangle))
            If Not _showCaption OrElse CaptionLeft Then Return Result
            Dim Buttons = CustomHeaderButtons.OfType(Of GroupBoxButton)().Where(Function(b) b.Visible).ToList()
            Dim Widths = Buttons.Select(Function(b) If(b.UseCaption, TextRenderer.MeasureText(b.Caption, Font).Width, 0) + If(b.UseImage AndAlso b.ImageOptions.Image IsNot Nothing, 18, 0) + 10).ToList()
            Dim X As Integer
            If CustomHeaderButtonsLocation = GroupElementLocation.Default Then
                X = Width - 4 - Widths.Sum() - 2 * Widths.Count
            Else
                Using F = CaptionFont()
                    X = 4 + If(CaptionImageOptions.Image IsNot Nothing, 20, 0) + TextRenderer.MeasureText(Text, F).Width + 6
                End Using
            End If
            For i = 0 To Buttons.Count - 1
                Result.Add(New KeyValuePair(Of GroupBoxButton, Rectangle)(Buttons(i), New Rectangle(X, 2, Widths(i), HeaderSize - 3)))
                X += Widths(i) + 2
            Next
            Return Result
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _showCaption Then Exit Sub
            Dim G = e.Graphics
            Dim Header = If(CaptionLeft, New Rectangle(0, 0, HeaderSize + 1, Height), New Rectangle(0, 0, Width, HeaderSize + 1))
            Using Fill As New SolidBrush(If(GroupStyle = GroupStyle.Title, Color.FromArgb(222, 226, 233), Color.FromArgb(236, 238, 242)))
                G.FillRectangle(Fill, Header)
            End Using
            Dim State = G.Save()
            If CaptionLeft Then
                G.TranslateTransform(0, Height)
                G.RotateTransform(-90)
            End If
            Dim X = 4
            If CaptionImageOptions.Image IsNot Nothing Then
                G.DrawImage(CaptionImageOptions.Image, New Rectangle(X, (HeaderSize - 16) \ 2 + 1, 16, 16))
                X += 20
            End If
            Using F = CaptionFont(), Brush As New SolidBrush(ForeColor)
                G.DrawString(Text, F, Brush, X, (HeaderSize - F.Height) / 2.0F + 1)
            End Using
            G.Restore(State)
            For Each Pair In ButtonBounds()
                Dim B = Pair.Key, R = Pair.Value
                ControlPaint.DrawButton(G, R, If(B.Enabled, ButtonState.Normal, ButtonState.Inactive))
                Dim Tx = R.X + 5
                If B.UseImage AndAlso B.ImageOptions.Image IsNot Nothing Then
                    G.DrawImage(B.ImageOptions.Image, New Rectangle(Tx, R.Y + (R.Height - 16) \ 2, 16, 16))
                    Tx += 18
                End If
                If B.UseCaption Then TextRenderer.DrawText(G, B.Caption, Font, New Rectangle(Tx, R.Y, R.Right - Tx, R.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            For Each Pair In ButtonBounds()
                If Pair.Value.Contains(e.Location) AndAlso Pair.Key.Enabled Then
                    OnCustomButtonClick(New BaseButtonEventArgs(Pair.Key))
                    Exit For
                End If
            Next
        End Sub

        Protected Overridable Sub OnCustomButtonClick(ByVal e As BaseButtonEventArgs)
            RaiseEvent CustomButtonClick(Me, e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    ''' <summary>The mask settings of a text editor; a NumericMaskManager makes the value a Decimal.</summary>
    Public Class MaskSettings
        Private ReadOnly Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub [Set](ByVal key As String, ByVal value As Object)
            Values(key) = value
        End Sub

        Private Function Value(ByVal key As String) As Object
            Dim V As Object = Nothing
            Values.TryGetValue(key, V)
            Return V
        End Function

        Friend ReadOnly Property IsNumeric As Boolean
            Get
                Return Value("MaskManagerType") Is GetType(DevExpress.Data.Mask.NumericMaskManager)
            End Get
        End Property

        Friend ReadOnly Property Mask As String
            Get
                Return If(TryCast(Value("mask"), String), "")
            End Get
        End Property

        Friend ReadOnly Property AllowNull As Boolean
            Get
                Dim Signature = If(TryCast(Value("MaskManagerSignature"), String), "")
                Return Not Signature.Replace(" ", "").ToLowerInvariant().Contains("allownull=false")
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph
        Close
        Right
        Left
        Up
        Down
        OK
        Plus
        Minus
        Combo
        Ellipsis
        Delete
        DropDown
        Search
        Clear
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    Public Class EditorButton
        Friend Collection As EditorButtonCollection

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageOptions As EditorButtonImageOptions,
                       ByVal shortcut As KeyShortcut, ByVal appearance As AppearanceObject, ByVal appearanceHovered As AppearanceObject,
                       ByVal appearancePressed As AppearanceObject, ByVal appearanceDisabled As AppearanceObject, ByVal toolTip As String,
                       ByVal tag As Object, ByVal superTip As Object, ByVal toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = If(caption, "")
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            ' isLeft, the appearances, toolTip, tag and superTip are dropped, so every button
            ' docks at the right and shows no tooltip. DevExpress puts IsLeft buttons at the
            ' editor's left edge.
            If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
            Me.Shortcut = shortcut
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
        Public ReadOnly Property Caption As String = ""
        Public ReadOnly Property Width As Integer = -1
        Public ReadOnly Property Enabled As Boolean = True
        Public ReadOnly Property Visible As Boolean = True
        Public ReadOnly Property ImageOptions As New EditorButtonImageOptions
        Public ReadOnly Property Shortcut As KeyShortcut

        ''' <summary>The button's place in its editor's Buttons.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)

        Private ReadOnly Owner As RepositoryItem

        Friend Sub New(ByVal owner As RepositoryItem)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(ByVal buttons() As EditorButton)
            For Each B In buttons
                Add(B)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.InsertItem(index, item)
            item.Collection = Me
            Owner.OnChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Collection = Nothing
            MyBase.RemoveItem(index)
            Owner.OnChanged()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ''' <summary>A column of a lookup's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer, ByVal formatType As FormatType,
                       ByVal formatString As String, ByVal visible As Boolean, ByVal alignment As HorzAlignment,
                       ByVal sortOrder As ColumnSortOrder, ByVal allowSort As DefaultBoolean)
            ' Only visible is kept; width, format, alignment and sort order are dropped, while
            ' DevExpress applies them to the popup's columns.
            Me.New(fieldName, caption)
            Me.Visible = visible
        End Sub

        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>
    ''' An editor's settings, shared by a standalone editor (its Properties) or by the cells of a
    ''' grid column (ColumnEdit), where it makes the in-place editor.
    ''' </summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private Initializing As Integer
        Private _nullText As String = ""
        Friend OwnerEdit As BaseEdit

        Public Property Name As String = ""
        ''' <summary>
        ''' AutoHeight is only stored here, and each editor keeps the fixed 20-pixel height set in
        ''' TextEdit. DevExpress sizes the editor's height to its font when AutoHeight is True.
        ''' </summary>
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        ''' <summary>
        ''' EditFormat is never read here, so a focused box shows text made through DisplayFormat as
        ''' well. DevExpress formats the value being edited with EditFormat.
        ''' </summary>
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = If(value, "")
                OnChanged()
            End Set
        End Property

        Friend Sub OnChanged()
            If Initializing = 0 AndAlso OwnerEdit IsNot Nothing AndAlso Not OwnerEdit.IsDisposed Then OwnerEdit.ApplyProperties()
        End Sub

        ''' <summary>The in-place editor a grid cell opens with these settings.</summary>
        Friend Overridable Function CreateEditor() As BaseEdit
            Return Nothing
        End Function

        Friend Function Attach(ByVal edit As BaseEdit) As BaseEdit
            edit.AttachProperties(Me)
            Return edit
        End Function

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = Math.Max(0, Initializing - 1)
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer

        Public ReadOnly Property MaskSettings As New Mask.MaskSettings
        ''' <summary>
        ''' Only stored here, so nothing beeps. DevExpress beeps on rejected mask input when this is
        ''' True.
        ''' </summary>
        Public Property BeepOnError As Boolean
        Public Property UseMaskAsDisplayFormat As Boolean

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnChanged()
            End Set
        End Property

        Friend Overrides Function CreateEditor() As BaseEdit
            Return Attach(New TextEdit())
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public Sub New()
            Buttons = New EditorButtonCollection(Me)
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
        Public Event ButtonClick As ButtonPressedEventHandler

        Friend Sub RaiseButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Friend Overrides Function CreateEditor() As BaseEdit
            Return Attach(New ButtonEdit())
        End Function
    End Class

    ''' <summary>
    ''' CreateEditor is inherited, so a cell with these settings opens a plain ButtonEdit with no
    ''' item list, unlike DevExpress's ComboBoxEdit.
    ''' </summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit

        Friend Overrides Function CreateEditor() As BaseEdit
            Return Attach(New DateEdit())
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private _dataSource As Object
        Private _valueMember As String = ""
        Private _displayMember As String = ""

        Public ReadOnly Property Columns As New List(Of LookUpColumnInfo)
        ''' <summary>
        ''' Only stored here: the popup is a plain menu of rows with no column header or footer,
        ''' while DevExpress shows both by default.
        ''' </summary>
        Public Property ShowFooter As Boolean = True
        Public Property ShowHeader As Boolean = True

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                OnChanged()
            End Set
        End Property

        ''' <summary>The row whose ValueMember equals the value (compared as text, so "5" finds 5).</summary>
        Friend Function FindRow(ByVal value As Object) As Object
            Dim Items = ListHelper.ToList(_dataSource)
            If Items Is Nothing OrElse _valueMember = "" Then Return Nothing
            Dim Key = Convert.ToString(value, CultureInfo.InvariantCulture)
            For Each Item In Items
                If Convert.ToString(ListHelper.GetValue(Item, _valueMember), CultureInfo.InvariantCulture) = Key Then Return Item
            Next
            Return Nothing
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return Attach(New LookUpEdit())
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel
    Public Interface IBaseButton
    End Interface
End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
    Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button in a GroupControl's caption bar.</summary>
    Public Class GroupBoxButton
        Implements IBaseButton

        Public Sub New(ByVal caption As String, ByVal useCaption As Boolean, ByVal imageOptions As ButtonImageOptions, ByVal style As ButtonStyle,
                       ByVal toolTip As String, ByVal width As Integer, ByVal enabled As Boolean, ByVal superTip As Object,
                       ByVal visible As Boolean, ByVal checked As Boolean, ByVal useImage As Boolean, ByVal tag As Object, ByVal groupIndex As Integer)
            ' style, toolTip, width, checked, tag and groupIndex are dropped. Each button's width
            ' is worked out from its caption and image, and the button is never drawn as checked,
            ' while DevExpress applies the given width and checked state.
            Me.Caption = If(caption, "")
            Me.UseCaption = useCaption
            Me.ImageOptions = If(imageOptions, New ButtonImageOptions())
            Me.Enabled = enabled
            Me.Visible = visible
            Me.UseImage = useImage
        End Sub

        Public ReadOnly Property Caption As String
        Public ReadOnly Property UseCaption As Boolean
        Public ReadOnly Property ImageOptions As ButtonImageOptions
        Public ReadOnly Property Enabled As Boolean
        Public ReadOnly Property Visible As Boolean
        Public ReadOnly Property UseImage As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010
    Public Enum ButtonStyle
        PushButton
        CheckButton
    End Enum

    Public Class BaseButtonEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As IBaseButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As IBaseButton
    End Class

    Public Delegate Sub BaseButtonEventHandler(ByVal sender As Object, ByVal e As BaseButtonEventArgs)
End Namespace
