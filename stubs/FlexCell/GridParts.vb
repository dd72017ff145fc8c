' Stand-in for the FlexCell grid control's helper types: the nested enums and event arguments of
' FlexCell.Grid, the cell/column/row objects its members hand out, and FlexCell.ComboBox (the list
' of a ComboBox or drop-down column). Written from what the program's forms call.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing

Namespace FlexCell

    ' Only imported by the program (Imports FlexCell.GridStruct / FlexCell.Constants).
    Public Class GridStruct
    End Class

    Public Class Constants
    End Class

    Partial Public Class Grid

        Public Enum BorderStyleEnum
            None = 0
            FixedSingle = 1
            Fixed3D = 2
            Etched = 3
        End Enum

        ' Column kinds; the forms also assign 1 (combo), 3 (date text) and 4 (text with a button).
        Public Enum CellTypeEnum
            TextBox = 0
            ComboBox = 1
            flexCellTypeComboBox = 1
            CheckBox = 2
            Calendar = 3
            Button = 4
            flexCellTypeButton = 4
            cellDropDownList = 5
        End Enum

        ' What a column accepts while typing; the forms also assign 4 (free text) and 6 (quantity).
        Public Enum MaskEnum
            flexMaskNoMask = 0
            [Integer] = 1
            Numeric = 2
            GeneralMask = 4
            flexMaskPositiveNumeric = 6
        End Enum

        Public Enum AlignmentEnum
            General = 0
            LeftCenter = 1
            CenterCenter = 2
            RightCenter = 3
        End Enum

        Public Class RowColChangeEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal r As Integer, ByVal c As Integer)
                Row = r : Col = c
            End Sub
        End Class

        Public Class LeaveCellEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer, NewRow As Integer, NewCol As Integer
            Public Sub New(ByVal r As Integer, ByVal c As Integer, ByVal nr As Integer, ByVal nc As Integer)
                Row = r : Col = c : NewRow = nr : NewCol = nc
            End Sub
        End Class

        Public Class LeaveRowEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, NewRow As Integer
            Public Sub New(ByVal r As Integer, ByVal nr As Integer)
                Row = r : NewRow = nr
            End Sub
        End Class

        Public Class CellChangeEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal r As Integer, ByVal c As Integer)
                Row = r : Col = c
            End Sub
        End Class

        Public Class ButtonClickEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal r As Integer, ByVal c As Integer)
                Row = r : Col = c
            End Sub
        End Class

        Public Class MaskErrorEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer, Text As String
            Public Sub New(ByVal r As Integer, ByVal c As Integer, ByVal t As String)
                Row = r : Col = c : Text = t
            End Sub
        End Class
    End Class

    ' What one cell holds.
    Friend Class CellData
        Public Text As String = ""
        Public Locked As Boolean
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
    End Class

    ' The object Grid.Cell(r, c) and Grid.ActiveCell return: a handle on one position.
    Public Class GridCell
        Private ReadOnly g As Grid
        Private ReadOnly r As Integer, c As Integer

        Friend Sub New(ByVal grid As Grid, ByVal row As Integer, ByVal col As Integer)
            g = grid : r = row : c = col
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return r
            End Get
        End Property

        Public ReadOnly Property Col As Integer
            Get
                Return c
            End Get
        End Property

        Private ReadOnly Property Data As CellData
            Get
                Return g.GetData(r, c)
            End Get
        End Property

        Public Property Text As String
            Get
                Return g.GetText(r, c)
            End Get
            Set(ByVal value As String)
                g.SetText(r, c, value, False)
            End Set
        End Property

        Public ReadOnly Property DoubleValue As Double
            Get
                Return Microsoft.VisualBasic.Val(Text)
            End Get
        End Property

        Public ReadOnly Property IntegerValue As Integer
            Get
                Return CInt(Math.Truncate(DoubleValue))
            End Get
        End Property

        Public Property Locked As Boolean
            Get
                Return Data IsNot Nothing AndAlso Data.Locked
            End Get
            Set(ByVal value As Boolean)
                If Data IsNot Nothing Then Data.Locked = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return If(Data Is Nothing, Color.Empty, Data.BackColor)
            End Get
            Set(ByVal value As Color)
                If Data IsNot Nothing Then Data.BackColor = value : g.Redraw()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return If(Data Is Nothing, Color.Empty, Data.ForeColor)
            End Get
            Set(ByVal value As Color)
                If Data IsNot Nothing Then Data.ForeColor = value : g.Redraw()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(Data Is Nothing, Nothing, Data.Font)
            End Get
            Set(ByVal value As Font)
                If Data IsNot Nothing Then Data.Font = value : g.Redraw()
            End Set
        End Property

        ' Makes this the active cell (the grid's own focus is left to Grid.Focus()).
        Public Sub SetFocus()
            g.MoveTo(r, c)
        End Sub
    End Class

    ' The object Grid.Column(i) returns: the settings of one column.
    Public Class GridColumn
        Private ReadOnly g As Grid
        Private m_width As Integer
        Friend m_locked As Boolean
        Friend m_type As Grid.CellTypeEnum = Grid.CellTypeEnum.TextBox
        Friend m_combo As FlexCell.ComboBox

        Public Property Mask As Grid.MaskEnum = Grid.MaskEnum.flexMaskNoMask
        Public Property DecimalLength As Integer = -1
        Public Property MaxLength As Integer

        Friend Sub New(ByVal grid As Grid, ByVal width As Integer)
            g = grid : m_width = width
        End Sub

        Public Property Width As Integer
            Get
                Return m_width
            End Get
            Set(ByVal value As Integer)
                m_width = Math.Max(0, value) : g.LayoutChanged()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return m_locked
            End Get
            Set(ByVal value As Boolean)
                m_locked = value
            End Set
        End Property

        Public Property CellType As Grid.CellTypeEnum
            Get
                Return m_type
            End Get
            Set(ByVal value As Grid.CellTypeEnum)
                m_type = value : g.Redraw()
            End Set
        End Property

        Private m_align As Grid.AlignmentEnum
        Public Property Alignment As Grid.AlignmentEnum
            Get
                Return m_align
            End Get
            Set(ByVal value As Grid.AlignmentEnum)
                m_align = value : g.Redraw()
            End Set
        End Property

        Friend ReadOnly Property Combo As FlexCell.ComboBox
            Get
                If m_combo Is Nothing Then m_combo = New FlexCell.ComboBox()
                Return m_combo
            End Get
        End Property

        Friend ReadOnly Property IsCombo As Boolean
            Get
                Return m_type = Grid.CellTypeEnum.ComboBox OrElse m_type = Grid.CellTypeEnum.cellDropDownList
            End Get
        End Property
    End Class

    ' The object Grid.Row(i) returns.
    Public Class GridRow
        Private ReadOnly g As Grid
        Private ReadOnly r As Integer

        Friend Sub New(ByVal grid As Grid, ByVal row As Integer)
            g = grid : r = row
        End Sub

        Public ReadOnly Property Position As Integer
            Get
                Return r
            End Get
        End Property

        ' Removes the row; the rows below move up one.
        Public Sub Delete()
            g.DeleteRow(r)
        End Sub
    End Class

    ' The list of a ComboBox / drop-down column, filled from Items or from a DataSource table.
    Public Class ComboBox
        Private m_src As Object
        Private m_sel As Integer = -1

        Public Property AutoComplete As Boolean
        Public Property Locked As Boolean
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public ReadOnly Property Items As New List(Of Object)

        Public Property DataSource As Object
            Get
                Return m_src
            End Get
            Set(ByVal value As Object)
                m_src = value : m_sel = -1
            End Set
        End Property

        ' Out-of-range values are brought to the nearest item.
        Public Property SelectedIndex As Integer
            Get
                Return m_sel
            End Get
            Set(ByVal value As Integer)
                m_sel = Math.Max(-1, Math.Min(value, Count - 1))
            End Set
        End Property

        Private Function List() As IList
            If TypeOf m_src Is DataTable Then Return DirectCast(m_src, DataTable).DefaultView
            If TypeOf m_src Is DataSet AndAlso DirectCast(m_src, DataSet).Tables.Count > 0 Then Return DirectCast(m_src, DataSet).Tables(0).DefaultView
            If TypeOf m_src Is IList Then Return DirectCast(m_src, IList)
            Return Items
        End Function

        Friend ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        Private Function Member(ByVal index As Integer, ByVal name As String) As String
            If index < 0 OrElse index >= Count Then Return ""
            Dim item As Object = List()(index)
            If TypeOf item Is DataRowView AndAlso name <> "" Then item = DirectCast(item, DataRowView)(name)
            If TypeOf item Is DataRowView Then item = DirectCast(item, DataRowView)(0)
            If item Is Nothing OrElse IsDBNull(item) Then Return ""
            Return item.ToString()
        End Function

        Friend Function DisplayText(ByVal index As Integer) As String
            Return Member(index, DisplayMember)
        End Function

        Public Function GetItemValue(ByVal index As Integer) As String
            Return Member(index, If(ValueMember = "", DisplayMember, ValueMember))
        End Function

        ' The item whose text equals (or, with prefix, starts with) the given text; -1 if none.
        Friend Function Find(ByVal text As String, ByVal prefix As Boolean) As Integer
            For i As Integer = 0 To Count - 1
                Dim t As String = DisplayText(i)
                If String.Equals(t, text, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            If prefix AndAlso text <> "" Then
                For i As Integer = 0 To Count - 1
                    If DisplayText(i).StartsWith(text, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
            End If
            Return -1
        End Function
    End Class
End Namespace
