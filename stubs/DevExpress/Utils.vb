' Stands in for DevExpress: the Utils, Data and LookAndFeel types that the forms' designers name
' (formats, appearances, alignment and option enums, skin colours), built on System.Drawing and
' System.Windows.Forms.
Imports System.ComponentModel
Imports System.Globalization

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum ToolTipAnchor
        [Default]
        [Object]
        Cursor
    End Enum

    Public Enum Locations
        [Default]
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum GroupStyle
        [Default]
        Light
        Title
        Card
        Inherited
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
        AfterText
    End Enum

    ''' <summary>How a value is turned into text: FormatString applied when FormatType fits the value.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType = FormatType.None
        Public Property FormatString As String = ""

        Public Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim Fs = If(FormatString, "")
            If FormatType <> FormatType.None AndAlso Fs <> "" Then
                Dim Fits = FormatType = FormatType.Custom OrElse
                    (FormatType = FormatType.Numeric AndAlso IsNumber(value)) OrElse
                    (FormatType = FormatType.DateTime AndAlso TypeOf value Is Date)
                If Fits Then
                    Try
                        If Fs.Contains("{") Then Return String.Format(CultureInfo.CurrentCulture, Fs, value)
                        If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(Fs, CultureInfo.CurrentCulture)
                    Catch ex As FormatException
                    End Try
                End If
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Friend Shared Function IsNumber(ByVal value As Object) As Boolean
            If value Is Nothing Then Return False
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Colours, font and alignment of one element; an empty colour or no font means "not set".</summary>
    Public Class AppearanceObject
        ''' <summary>
        ''' Setting BackColor, ForeColor or Font here leaves the matching Options.Use flag
        ''' unchanged, unlike DevExpress, which sets UseBackColor, UseForeColor or UseFont to True
        ''' when the property is assigned, so code that sets a colour must also set its Use flag to
        ''' get the same result.
        ''' </summary>
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    ''' <summary>An image shown by a control; the control redraws when it changes.</summary>
    Public Class ImageOptions
        Private _image As Image
        Friend Changed As Action

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    ''' <summary>The skin's palette colours.</summary>
    Public NotInheritable Class DXSkinColors
        Private Sub New()
        End Sub

        Public NotInheritable Class FillColors
            Private Sub New()
            End Sub

            ''' <summary>
            ''' These palette colours are fixed RGB values in this stub, whereas DevExpress resolves
            ''' DXSkinColors from the active skin, so they stay the same whichever skin or palette
            ''' the application selects.
            ''' </summary>
            Public Shared ReadOnly Property Primary As Color = Color.FromArgb(93, 156, 236)
            Public Shared ReadOnly Property Warning As Color = Color.FromArgb(255, 193, 7)
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(239, 83, 80)
        End Class

        Public NotInheritable Class ForeColors
            Private Sub New()
            End Sub

            Public Shared ReadOnly Property Question As Color = Color.FromArgb(30, 111, 201)
        End Class
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    ''' <summary>Reads and writes fields of the items of a data source: DataRowView, DataRow or any object.</summary>
    Friend Module ListHelper
        Public Function ToList(ByVal source As Object) As IList
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            Return TryCast(source, IList)
        End Function

        Private Function RowOf(ByVal item As Object) As DataRow
            Dim View = TryCast(item, DataRowView)
            Return If(View IsNot Nothing, View.Row, TryCast(item, DataRow))
        End Function

        Public Function KeyOf(ByVal item As Object) As Object
            Return If(CObj(RowOf(item)), item)
        End Function

        Public Function GetDataRow(ByVal item As Object) As DataRow
            Return RowOf(item)
        End Function

        Public Function GetValue(ByVal item As Object, ByVal field As String) As Object
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
            Dim Row = RowOf(item)
            If Row IsNot Nothing Then
                If Not Row.Table.Columns.Contains(field) OrElse Row.RowState = DataRowState.Deleted Then Return Nothing
                Return Row(field)
            End If
            Dim Pd = TypeDescriptor.GetProperties(item).Find(field, True)
            Return If(Pd Is Nothing, Nothing, Pd.GetValue(item))
        End Function

        Public Sub SetValue(ByVal item As Object, ByVal field As String, ByVal value As Object)
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Exit Sub
            Dim Row = RowOf(item)
            If Row IsNot Nothing Then
                If Row.Table.Columns.Contains(field) Then Row(field) = If(value, DBNull.Value)
                Exit Sub
            End If
            Dim Pd = TypeDescriptor.GetProperties(item).Find(field, True)
            If Pd Is Nothing OrElse Pd.IsReadOnly Then Exit Sub
            Dim Target = If(Nullable.GetUnderlyingType(Pd.PropertyType), Pd.PropertyType)
            If value IsNot Nothing AndAlso Not Target.IsInstanceOfType(value) Then value = System.Convert.ChangeType(value, Target, CultureInfo.CurrentCulture)
            Pd.SetValue(item, value)
        End Sub

        ''' <summary>The type of a field, when the source tells it.</summary>
        Public Function FieldType(ByVal list As IList, ByVal field As String) As Type
            Dim View = TryCast(list, DataView)
            If View IsNot Nothing Then
                Return If(View.Table.Columns.Contains(field), View.Table.Columns(field).DataType, Nothing)
            End If
            If TypeOf list Is ITypedList Then
                Dim Pd = DirectCast(list, ITypedList).GetItemProperties(Nothing).Find(field, True)
                Return If(Pd Is Nothing, Nothing, Pd.PropertyType)
            End If
            If list IsNot Nothing AndAlso list.Count > 0 AndAlso list(0) IsNot Nothing Then
                Dim Pd = TypeDescriptor.GetProperties(list(0)).Find(field, True)
                Return If(Pd Is Nothing, Nothing, Pd.PropertyType)
            End If
            Return Nothing
        End Function

        Public Function IsNumericType(ByVal t As Type) As Boolean
            If t Is Nothing Then Return False
            t = If(Nullable.GetUnderlyingType(t), t)
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>Orders values: empty first, then numbers, dates and text by their natural order.</summary>
        Public Function Compare(ByVal a As Object, ByVal b As Object) As Integer
            Dim NullA = a Is Nothing OrElse IsDBNull(a), NullB = b Is Nothing OrElse IsDBNull(b)
            If NullA OrElse NullB Then Return If(NullA, 0, 1) - If(NullB, 0, 1)
            If Utils.FormatInfo.IsNumber(a) AndAlso Utils.FormatInfo.IsNumber(b) Then
                Return System.Convert.ToDecimal(a).CompareTo(System.Convert.ToDecimal(b))
            End If
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Return String.Compare(System.Convert.ToString(a, CultureInfo.CurrentCulture), System.Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase)
        End Function
    End Module
End Namespace

Namespace DevExpress.Data.Mask
    ''' <summary>Names the numeric mask in an editor's MaskSettings: the editor then holds a Decimal.</summary>
    Public Class NumericMaskManager
    End Class
End Namespace
