' Stands in for DevExpress: the XtraBars toolbar (BarManager, Bar, BarButtonItem, BarDockControl)
' that the forms use, built on a System.Windows.Forms ToolStrip.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Class BarShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class BarItemImageOptions
        Inherits ImageOptions

        Public Property LargeImage As Image
    End Class

    ''' <summary>A command: its links on the bars, its ItemShortcut and PerformClick raise ItemClick.</summary>
    Public Class BarItem
        Inherits Component

        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property Name As String = ""
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public Property ItemShortcut As BarShortcut
        Public Event ItemClick As ItemClickEventHandler

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>
    ''' In this stub these options are only stored. DevExpress uses them for the quick-customization
    ''' arrow, the drag border, multi-line bars and bars that take the whole row.
    ''' </summary>
    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>One link of a bar: the item, whether a separator comes before it, how it is drawn.</summary>
    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Friend ReadOnly Visible As Boolean = True
        Friend ReadOnly PaintStyle As BarItemPaintStyle

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
            PaintStyle = BarItemPaintStyle.CaptionGlyph
        End Sub

        ''' <summary>
        ''' userDefine is ignored in this constructor and in the next one, and the next one also
        ''' drops keyTip, mostRecentlyUsed, width and image. Here paintStyle always applies, while
        ''' in DevExpress the userDefine flags decide which of the link's own settings override the
        ''' item's.
        ''' </summary>
        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal keyTip As String, ByVal beginGroup As Boolean,
                       ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer, ByVal image As Object,
                       ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.Visible = visible
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions
        Public Property Text As String = ""
    End Class

    ''' <summary>
    ''' Owns the bars and items of a form. Its Form gets the keys first (see XtraForm.ProcessCmdKey)
    ''' and an item whose ItemShortcut matches is clicked; its dock controls show the bars.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _form As Control
        Private Initializing As Integer

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                Dim Old = TryCast(_form, XtraEditors.XtraForm)
                If Old IsNot Nothing Then Old.BarManagers.Remove(Me)
                _form = value
                Dim NewForm = TryCast(value, XtraEditors.XtraForm)
                If NewForm IsNot Nothing AndAlso Not NewForm.BarManagers.Contains(Me) Then NewForm.BarManagers.Add(Me)
            End Set
        End Property

        ''' <summary>Clicks the item whose ItemShortcut is the key; True when one was found.</summary>
        Friend Function ProcessShortcut(ByVal keyData As Keys) As Boolean
            If keyData = Keys.None Then Return False
            For Each Item In Items.ToArray()
                If Item.ItemShortcut IsNot Nothing AndAlso Item.ItemShortcut.Key = keyData Then
                    Item.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function

        Friend Sub Rebuild()
            If Initializing > 0 Then Exit Sub
            For Each Dock In DockControls
                Dock.Rebuild()
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Form = Nothing
            MyBase.Dispose(disposing)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = Math.Max(0, Initializing - 1)
            Rebuild()
        End Sub
    End Class

    ''' <summary>The strip along one side of the form that shows the manager's bars docked there.</summary>
    Public Class BarDockControl
        Inherits Control

        Private _manager As BarManager

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.DockControls.Contains(Me) Then value.DockControls.Add(Me)
                If value IsNot Nothing Then value.Rebuild()
            End Set
        End Property

        Private ReadOnly Property Side As BarDockStyle
            Get
                Select Case Dock
                    Case DockStyle.Top : Return BarDockStyle.Top
                    Case DockStyle.Bottom : Return BarDockStyle.Bottom
                    Case DockStyle.Left : Return BarDockStyle.Left
                    Case DockStyle.Right : Return BarDockStyle.Right
                End Select
                ' Bars whose DockStyle is None or Standalone match no dock control here, so they
                ' are never shown. DevExpress floats the first kind and shows the second in a
                ' StandaloneBarDockControl.
                Return BarDockStyle.None
            End Get
        End Property

        ''' <summary>One ToolStrip per bar, with a button per visible link; a button click runs the item.</summary>
        Friend Sub Rebuild()
            For Each Old In Controls.OfType(Of ToolStrip)().ToArray()
                Controls.Remove(Old)
                Old.Dispose()
            Next
            If _manager Is Nothing Then Exit Sub
            Dim Vertical = Side = BarDockStyle.Left OrElse Side = BarDockStyle.Right
            Dim Total = 0
            ' Each bar gets a strip row of its own and DockCol is never read. DevExpress puts bars
            ' that share a DockRow side by side, in DockCol order.
            For Each B In _manager.Bars.Where(Function(x) x.DockStyle = Side).OrderByDescending(Function(x) x.DockRow)
                Dim Strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = If(Vertical, DockStyle.Left, DockStyle.Top),
                                                 .LayoutStyle = If(Vertical, ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)}
                For Each Link In B.LinksPersistInfo
                    If Link.Item Is Nothing OrElse Not Link.Visible Then Continue For
                    If Link.BeginGroup AndAlso Strip.Items.Count > 0 Then Strip.Items.Add(New ToolStripSeparator())
                    Dim Item = Link.Item
                    Dim Button As New ToolStripButton(Item.Caption, Item.ImageOptions.Image) With {.Name = Item.Name, .TextImageRelation = TextImageRelation.ImageBeforeText}
                    Button.DisplayStyle = If(Link.PaintStyle = BarItemPaintStyle.Caption OrElse Button.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
                    AddHandler Button.Click, Sub(s, e) Item.PerformClick()
                    Strip.Items.Add(Button)
                Next
                Controls.Add(Strip)
                Total += If(Vertical, Strip.PreferredSize.Width, Strip.PreferredSize.Height)
            Next
            If Vertical Then Width = Total Else Height = Total
        End Sub
    End Class
End Namespace
