' Stand-in for the FlexCell grid control (FlexCell.Grid): a small control that draws its cells,
' with fixed row 0 (column captions) and fixed column 0 (row numbers), edits them from the
' keyboard and mouse, and raises RowColChange, LeaveCell, LeaveRow, CellChange, ButtonClick and
' MaskError as the program's forms expect. Written from what the program's forms call.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace FlexCell

    Partial Public Class Grid
        Inherits UserControl

        Public Event RowColChange(ByVal Sender As Object, ByVal e As RowColChangeEventArgs)
        Public Event LeaveCell(ByVal Sender As Object, ByVal e As LeaveCellEventArgs)
        Public Event LeaveRow(ByVal Sender As Object, ByVal e As LeaveRowEventArgs)
        Public Event CellChange(ByVal Sender As Object, ByVal e As CellChangeEventArgs)
        Public Event ButtonClick(ByVal Sender As Object, ByVal e As ButtonClickEventArgs)
        Public Event MaskError(ByVal Sender As Object, ByVal e As MaskErrorEventArgs)

        Private ReadOnly cells As New List(Of List(Of CellData))
        Private ReadOnly colList As New List(Of GridColumn)
        Private m_cols As Integer
        Private aRow As Integer, aCol As Integer
        Private topRow As Integer = 1, leftCol As Integer = 1
        Private editing As Boolean, buffer As String = ""
        Private m_redraw As Boolean = True, layingOut As Boolean
        Private m_rowHeight As Short = 18
        Private m_border As BorderStyleEnum = BorderStyleEnum.FixedSingle
        Private m_source As Object
        Private ReadOnly vbar As New NoFocusVBar(), hbar As New NoFocusHBar()
        Private list As ListBox, listRow As Integer, listCol As Integer

        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property BackColorFixedSel As Color = SystemColors.ControlDark
        Public Property BackColorSel As Color = Color.FromArgb(200, 220, 255)
        Public Property BackColorBkg As Color = SystemColors.AppWorkspace
        Public Property BackColor2 As Color = Color.Empty
        Public Property GridColor As Color = Color.LightGray
        Public Property CellBorderColor As Color = Color.DimGray
        Public Property CheckedImage As Image
        Public Property UncheckedImage As Image
        Public Property NullText As String = ""
        Public Property Locked As Boolean
        ''' <summary>
        ''' FixedRows is only stored here. The drawing, hit-testing and editing code always treat
        ''' row 0 alone as the fixed caption row, so setting it to 2 changes nothing. In FlexCell,
        ''' this property sets how many top rows stay fixed.
        ''' </summary>
        Public Property FixedRows As Integer = 1
        ''' <summary>
        ''' DisplayRowArrow is only stored here. DrawCell never draws a current-row marker in column
        ''' 0. In FlexCell, this property shows an arrow beside the active row.
        ''' </summary>
        Public Property DisplayRowArrow As Boolean
        ''' <summary>
        ''' AllowUserSort is only stored here. Clicking a caption cell in row 0 does nothing,
        ''' because OnMouseDown returns before any row below 1 is used. In FlexCell, this property
        ''' lets the user sort by clicking a column header.
        ''' </summary>
        Public Property AllowUserSort As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.Selectable, True)
            MyBase.BackColor = Color.White
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            vbar.Visible = False : hbar.Visible = False
            Controls.Add(vbar) : Controls.Add(hbar)
            AddHandler vbar.ValueChanged, AddressOf BarMoved
            AddHandler hbar.ValueChanged, AddressOf BarMoved
            m_cols = 5
            Rows = 10
        End Sub

        ' ---- size and content -------------------------------------------------------------

        Public Property Rows As Integer
            Get
                Return cells.Count
            End Get
            Set(ByVal value As Integer)
                value = Math.Max(1, value)
                CommitEdit()
                While cells.Count > value : cells.RemoveAt(cells.Count - 1) : End While
                While cells.Count < value : cells.Add(NewRow()) : End While
                Clamp()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return m_cols
            End Get
            Set(ByVal value As Integer)
                value = Math.Max(1, value)
                CommitEdit()
                m_cols = value
                For Each r As List(Of CellData) In cells
                    While r.Count > value : r.RemoveAt(r.Count - 1) : End While
                    While r.Count < value : r.Add(New CellData()) : End While
                Next
                Call Column(value - 1)
                Clamp()
            End Set
        End Property

        Private Function NewRow() As List(Of CellData)
            Dim r As New List(Of CellData)
            For i As Integer = 1 To m_cols : r.Add(New CellData()) : Next
            Return r
        End Function

        Private Sub Clamp()
            aRow = Math.Max(0, Math.Min(aRow, Rows - 1)) : aCol = Math.Max(0, Math.Min(aCol, m_cols - 1))
            LayoutChanged()
        End Sub

        Public Function Cell(ByVal row As Integer, ByVal col As Integer) As GridCell
            Return New GridCell(Me, row, col)
        End Function

        Public ReadOnly Property ActiveCell As GridCell
            Get
                Return New GridCell(Me, aRow, aCol)
            End Get
        End Property

        ' Column settings are kept for any index asked for, even beyond Cols.
        Public Function Column(ByVal col As Integer) As GridColumn
            If col < 0 Then Return New GridColumn(Me, 0)
            While colList.Count <= col : colList.Add(New GridColumn(Me, If(colList.Count = 0, 32, 80))) : End While
            Return colList(col)
        End Function

        Public Function Row(ByVal index As Integer) As GridRow
            Return New GridRow(Me, index)
        End Function

        Public Function ComboBox(ByVal col As Integer) As FlexCell.ComboBox
            Return Column(col).Combo
        End Function

        Friend Function GetData(ByVal r As Integer, ByVal c As Integer) As CellData
            If r < 0 OrElse r >= cells.Count OrElse c < 0 OrElse c >= m_cols Then Return Nothing
            Return cells(r)(c)
        End Function

        Friend Function GetText(ByVal r As Integer, ByVal c As Integer) As String
            Dim d As CellData = GetData(r, c)
            If d Is Nothing Then Return ""
            If editing AndAlso r = aRow AndAlso c = aCol Then Return buffer
            Return d.Text
        End Function

        ' Stores a cell's text; a change made by the user raises CellChange.
        Friend Sub SetText(ByVal r As Integer, ByVal c As Integer, ByVal value As String, ByVal byUser As Boolean)
            Dim d As CellData = GetData(r, c)
            If d Is Nothing Then Return
            If editing AndAlso r = aRow AndAlso c = aCol AndAlso Not byUser Then editing = False
            If value Is Nothing Then value = ""
            If d.Text = value Then Redraw() : Return
            d.Text = value
            Redraw()
            If byUser Then RaiseEvent CellChange(Me, New CellChangeEventArgs(r, c))
        End Sub

        Friend Sub DeleteRow(ByVal r As Integer)
            If r < 1 OrElse r >= cells.Count Then Return
            CommitEdit()
            cells.RemoveAt(r)
            Clamp()
        End Sub

        ' A table given as DataSource is copied in: its captions in row 0, its rows from row 1.
        Public Property DataSource As Object
            Get
                Return m_source
            End Get
            Set(ByVal value As Object)
                m_source = value
                Dim t As DataTable = TryCast(value, DataTable)
                If TypeOf value Is DataView Then t = DirectCast(value, DataView).ToTable()
                If TypeOf value Is DataSet AndAlso DirectCast(value, DataSet).Tables.Count > 0 Then t = DirectCast(value, DataSet).Tables(0)
                If t Is Nothing Then Return
                Dim old As Boolean = m_redraw
                m_redraw = False
                Cols = t.Columns.Count + 1
                Rows = t.Rows.Count + 1
                For c As Integer = 0 To t.Columns.Count - 1
                    cells(0)(c + 1).Text = t.Columns(c).ColumnName
                    For r As Integer = 0 To t.Rows.Count - 1
                        Dim v As Object = t.Rows(r)(c)
                        cells(r + 1)(c + 1).Text = If(IsDBNull(v), "", v.ToString())
                    Next
                Next
                m_redraw = old
                LayoutChanged()
            End Set
        End Property

        ' Writes the cells to a file a spreadsheet opens: CSV for a .csv name, SpreadsheetML XML
        ' otherwise. An empty name asks for one. withCaptions keeps row 0, withRowNumbers column 0.
        Public Function ExportToExcel(ByVal fileName As String, Optional ByVal withCaptions As Boolean = True, Optional ByVal withRowNumbers As Boolean = False) As Boolean
            CommitEdit()
            If String.IsNullOrEmpty(fileName) Then
                Using dlg As New SaveFileDialog()
                    dlg.Filter = "Excel (*.xls)|*.xls|CSV (*.csv)|*.csv"
                    If dlg.ShowDialog(Me) <> DialogResult.OK Then Return False
                    fileName = dlg.FileName
                End Using
            End If
            Dim csv As Boolean = fileName.EndsWith(".csv", StringComparison.OrdinalIgnoreCase)
            Dim sb As New StringBuilder()
            If Not csv Then sb.AppendLine("<?xml version=""1.0""?>").AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Sheet1""><Table>")
            For r As Integer = If(withCaptions, 0, 1) To Rows - 1
                Dim line As New List(Of String)
                For c As Integer = If(withRowNumbers, 0, 1) To m_cols - 1
                    If c > 0 AndAlso Column(c).Width = 0 Then Continue For
                    Dim t As String = cells(r)(c).Text
                    If c = 0 AndAlso r > 0 AndAlso t = "" Then t = r.ToString()
                    If csv Then
                        line.Add("""" & t.Replace("""", """""") & """")
                    Else
                        Dim num As Double
                        Dim isNum As Boolean = r > 0 AndAlso Double.TryParse(t, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, num)
                        line.Add("<Cell><Data ss:Type=""" & If(isNum, "Number", "String") & """>" & Security.SecurityElement.Escape(t) & "</Data></Cell>")
                    End If
                Next
                If csv Then sb.AppendLine(String.Join(",", line)) Else sb.AppendLine("<Row>" & String.Join("", line) & "</Row>")
            Next
            If Not csv Then sb.AppendLine("</Table></Worksheet></Workbook>")
            File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8)
            Return True
        End Function

        ' ---- appearance properties ------------------------------------------------------------

        Public Property AutoRedraw As Boolean
            Get
                Return m_redraw
            End Get
            Set(ByVal value As Boolean)
                m_redraw = value
                If value Then LayoutChanged()
            End Set
        End Property

        Private m_rowNumbers As Boolean
        Public Property DisplayRowNumber As Boolean
            Get
                Return m_rowNumbers
            End Get
            Set(ByVal value As Boolean)
                m_rowNumbers = value : Redraw()
            End Set
        End Property

        Public Property DefaultRowHeight As Short
            Get
                Return m_rowHeight
            End Get
            Set(ByVal value As Short)
                m_rowHeight = value : LayoutChanged()
            End Set
        End Property

        Public Shadows Property DefaultFont As Font
            Get
                Return Font
            End Get
            Set(ByVal value As Font)
                Font = value
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderStyleEnum
            Get
                Return m_border
            End Get
            Set(ByVal value As BorderStyleEnum)
                m_border = value
                MyBase.BorderStyle = If(value = BorderStyleEnum.None, System.Windows.Forms.BorderStyle.None, If(value = BorderStyleEnum.FixedSingle, System.Windows.Forms.BorderStyle.FixedSingle, System.Windows.Forms.BorderStyle.Fixed3D))
            End Set
        End Property

        ' ---- layout ------------------------------------------------------------------------

        Private ReadOnly Property RowH As Integer
            Get
                Return Math.Max(CInt(m_rowHeight), Font.Height + 4)
            End Get
        End Property

        Private Function ColW(ByVal c As Integer) As Integer
            Return Column(c).Width
        End Function

        Private ReadOnly Property Area As Size
            Get
                Return New Size(ClientSize.Width - If(vbar.Visible, vbar.Width, 0), ClientSize.Height - If(hbar.Visible, hbar.Height, 0))
            End Get
        End Property

        Friend Sub Redraw()
            If m_redraw Then Invalidate()
        End Sub

        Friend Sub LayoutChanged()
            If Not m_redraw Then Return
            Dim totalW As Integer = 0
            For c As Integer = 0 To m_cols - 1 : totalW += ColW(c) : Next
            layingOut = True
            hbar.Visible = m_cols > 1 AndAlso totalW > ClientSize.Width
            vbar.Visible = Rows > 1 AndAlso Rows * RowH > ClientSize.Height - If(hbar.Visible, hbar.Height, 0)
            vbar.SetBounds(ClientSize.Width - vbar.Width, 0, vbar.Width, ClientSize.Height - If(hbar.Visible, hbar.Height, 0))
            hbar.SetBounds(0, ClientSize.Height - hbar.Height, ClientSize.Width - If(vbar.Visible, vbar.Width, 0), hbar.Height)
            topRow = Math.Max(1, Math.Min(topRow, Rows - 1))
            leftCol = Math.Max(1, Math.Min(leftCol, m_cols - 1))
            If Not vbar.Visible Then topRow = 1
            If Not hbar.Visible Then leftCol = 1
            vbar.Minimum = 1 : vbar.Maximum = Math.Max(1, Rows - 1)
            vbar.LargeChange = Math.Max(1, Area.Height \ RowH - 1)
            vbar.Value = Math.Min(topRow, vbar.Maximum)
            hbar.Minimum = 1 : hbar.Maximum = Math.Max(1, m_cols - 1) : hbar.LargeChange = 1
            hbar.Value = Math.Min(leftCol, hbar.Maximum)
            layingOut = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutChanged()
        End Sub

        Private Sub BarMoved(ByVal sender As Object, ByVal e As EventArgs)
            If layingOut Then Return
            If sender Is vbar Then topRow = vbar.Value Else leftCol = hbar.Value
            HideList()
            Invalidate()
            OnScroll(New ScrollEventArgs(ScrollEventType.ThumbPosition, DirectCast(sender, ScrollBar).Value, If(sender Is vbar, ScrollOrientation.VerticalScroll, ScrollOrientation.HorizontalScroll)))
        End Sub

        ' Where a cell is drawn; an empty rectangle when it is scrolled out of sight.
        Private Function CellRect(ByVal r As Integer, ByVal c As Integer) As Rectangle
            If r < 0 OrElse c < 0 OrElse (r > 0 AndAlso r < topRow) OrElse (c > 0 AndAlso c < leftCol) Then Return Rectangle.Empty
            Dim x As Integer = 0
            If c > 0 Then
                x = ColW(0)
                For i As Integer = leftCol To c - 1 : x += ColW(i) : Next
            End If
            Dim y As Integer = If(r = 0, 0, RowH * (1 + r - topRow))
            Return New Rectangle(x, y, ColW(c), RowH)
        End Function

        Private Sub EnsureVisible(ByVal r As Integer, ByVal c As Integer)
            If r >= 1 Then
                If r < topRow Then topRow = r
                While topRow < r AndAlso RowH * (2 + r - topRow) > Area.Height : topRow += 1 : End While
            End If
            If c >= 1 Then
                If c < leftCol Then leftCol = c
                While leftCol < c AndAlso CellRect(0, c).Right > Area.Width : leftCol += 1 : End While
            End If
            LayoutChanged()
        End Sub

        Private Function HitTest(ByVal p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            r = If(p.Y < RowH, 0, topRow + p.Y \ RowH - 1)
            c = -1
            If p.X < ColW(0) Then
                c = 0
            Else
                Dim x As Integer = ColW(0)
                For i As Integer = leftCol To m_cols - 1
                    x += ColW(i)
                    If p.X < x Then c = i : Exit For
                Next
            End If
            Return c >= 0 AndAlso r < Rows AndAlso p.X < Area.Width AndAlso p.Y < Area.Height
        End Function

        ' ---- drawing -----------------------------------------------------------------------

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColorBkg)
            Dim last As Integer = Math.Min(Rows - 1, topRow + Area.Height \ RowH)
            For r As Integer = 0 To last
                If r > 0 AndAlso r < topRow Then Continue For
                For c As Integer = 0 To m_cols - 1
                    Dim rc As Rectangle = CellRect(r, c)
                    If rc.Width <= 0 OrElse rc.X > Area.Width Then Continue For
                    DrawCell(g, r, c, rc)
                Next
            Next
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle)
            Dim d As CellData = cells(r)(c)
            Dim col As GridColumn = Column(c)
            Dim fixedCell As Boolean = r = 0 OrElse c = 0
            Dim active As Boolean = r = aRow AndAlso c = aCol
            Dim back As Color = BackColor
            If fixedCell Then
                back = If((r = 0 AndAlso c = aCol) OrElse (c = 0 AndAlso r = aRow), BackColorFixedSel, BackColorFixed)
            ElseIf Not d.BackColor.IsEmpty Then
                back = d.BackColor
            ElseIf active AndAlso Not editing Then
                back = BackColorSel
            End If
            Using b As New SolidBrush(back) : g.FillRectangle(b, rc) : End Using
            Using p As New Pen(If(fixedCell, SystemColors.ControlDark, GridColor))
                g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
            End Using
            Dim text As String = If(active AndAlso editing, buffer, d.Text)
            If c = 0 AndAlso r > 0 AndAlso text = "" AndAlso m_rowNumbers Then text = r.ToString()
            Dim textRc As Rectangle = Rectangle.Inflate(rc, -2, 0)
            If Not fixedCell Then
                If col.CellType = CellTypeEnum.CheckBox Then
                    Dim box As New Rectangle(rc.X + (rc.Width - 13) \ 2, rc.Y + (rc.Height - 13) \ 2, 13, 13)
                    ControlPaint.DrawCheckBox(g, box, If(IsChecked(text), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                    text = ""
                ElseIf col.CellType = CellTypeEnum.Button OrElse col.IsCombo Then
                    Dim btn As Rectangle = ButtonRect(rc)
                    If col.IsCombo Then ControlPaint.DrawComboButton(g, btn, ButtonState.Flat) Else ControlPaint.DrawButton(g, btn, ButtonState.Normal)
                    If col.CellType = CellTypeEnum.Button Then TextRenderer.DrawText(g, "...", Font, btn, Color.Black)
                    textRc.Width -= btn.Width
                End If
            End If
            Dim sf As New StringFormat(StringFormatFlags.NoWrap)
            sf.LineAlignment = StringAlignment.Center
            sf.Trimming = StringTrimming.EllipsisCharacter
            If fixedCell Then sf.Alignment = StringAlignment.Center
            If col.Alignment = AlignmentEnum.CenterCenter Then sf.Alignment = StringAlignment.Center
            If col.Alignment = AlignmentEnum.RightCenter Then sf.Alignment = StringAlignment.Far
            Dim fore As Color = If(d.ForeColor.IsEmpty, ForeColor, d.ForeColor)
            Using b As New SolidBrush(fore)
                g.DrawString(text, If(d.Font, Font), b, textRc, sf)
            End Using
            If active AndAlso editing Then
                Dim w As Integer = CInt(g.MeasureString(text, If(d.Font, Font)).Width)
                g.DrawLine(Pens.Black, textRc.X + w, rc.Y + 3, textRc.X + w, rc.Bottom - 4)
            End If
            If active AndAlso Not fixedCell Then
                Using p As New Pen(If(Focused, Color.Black, Color.Gray), 2)
                    g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2)
                End Using
            End If
        End Sub

        Private Function ButtonRect(ByVal rc As Rectangle) As Rectangle
            Return New Rectangle(rc.Right - 17, rc.Y + 1, 16, rc.Height - 2)
        End Function

        Private Shared Function IsChecked(ByVal t As String) As Boolean
            Return t = "1" OrElse String.Equals(t, "True", StringComparison.OrdinalIgnoreCase)
        End Function

        ' ---- moving and editing ---------------------------------------------------------------

        ' Makes (r, c) the active cell: LeaveCell and LeaveRow first, RowColChange after.
        Friend Sub MoveTo(ByVal r As Integer, ByVal c As Integer)
            CommitEdit()
            HideList()
            r = Math.Max(0, Math.Min(r, Rows - 1)) : c = Math.Max(0, Math.Min(c, m_cols - 1))
            If r = aRow AndAlso c = aCol Then EnsureVisible(r, c) : Return
            RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(aRow, aCol, r, c))
            If r <> aRow Then RaiseEvent LeaveRow(Me, New LeaveRowEventArgs(aRow, r))
            aRow = r : aCol = c
            If Column(c).IsCombo Then
                Dim i As Integer = Column(c).Combo.Find(cells(r)(c).Text, False)
                If i >= 0 Then Column(c).Combo.SelectedIndex = i
            End If
            EnsureVisible(r, c)
            RaiseEvent RowColChange(Me, New RowColChangeEventArgs(r, c))
        End Sub

        Private Function CanEdit(ByVal r As Integer, ByVal c As Integer) As Boolean
            Dim d As CellData = GetData(r, c)
            Return d IsNot Nothing AndAlso r > 0 AndAlso c > 0 AndAlso Not (Locked OrElse Column(c).Locked OrElse d.Locked)
        End Function

        Private Sub CommitEdit()
            If Not editing Then Return
            editing = False
            Dim text As String = buffer
            Dim col As GridColumn = Column(aCol)
            If col.IsCombo Then
                Dim i As Integer = col.Combo.Find(text, col.Combo.AutoComplete OrElse col.CellType = CellTypeEnum.cellDropDownList)
                If i >= 0 Then
                    col.Combo.SelectedIndex = i
                    If col.Combo.AutoComplete OrElse col.CellType = CellTypeEnum.cellDropDownList Then text = col.Combo.DisplayText(i)
                ElseIf col.CellType = CellTypeEnum.cellDropDownList AndAlso text <> "" Then
                    text = cells(aRow)(aCol).Text
                End If
            End If
            SetText(aRow, aCol, text, True)
        End Sub

        ' Whether the text may stand in a column, given its Mask, MaxLength and DecimalLength.
        Private Shared Function Allowed(ByVal col As GridColumn, ByVal s As String) As Boolean
            If col.MaxLength > 0 AndAlso s.Length > col.MaxLength Then Return False
            Select Case col.Mask
                Case MaskEnum.Integer : If Not Regex.IsMatch(s, "^-?\d*$") Then Return False
                Case MaskEnum.Numeric : If Not Regex.IsMatch(s, "^-?\d*\.?\d*$") Then Return False
                Case MaskEnum.flexMaskPositiveNumeric : If Not Regex.IsMatch(s, "^\d*\.?\d*$") Then Return False
            End Select
            Dim dot As Integer = s.IndexOf("."c)
            If col.DecimalLength >= 0 AndAlso dot >= 0 Then
                If col.DecimalLength = 0 OrElse s.Length - dot - 1 > col.DecimalLength Then Return False
            End If
            Return True
        End Function

        Private Sub MoveNext(ByVal backward As Boolean)
            Dim c As Integer = aCol
            Do
                c += If(backward, -1, 1)
            Loop While c >= 1 AndAlso c < m_cols AndAlso ColW(c) = 0
            If c >= 1 AndAlso c < m_cols Then
                MoveTo(aRow, c)
            ElseIf Not backward AndAlso aRow + 1 < Rows Then
                c = 1
                While c < m_cols - 1 AndAlso ColW(c) = 0 : c += 1 : End While
                MoveTo(aRow + 1, c)
            End If
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Dim k As Keys = e.KeyCode
            If list IsNot Nothing AndAlso list.Visible Then
                Select Case k
                    Case Keys.Up : If list.SelectedIndex > 0 Then list.SelectedIndex -= 1
                    Case Keys.Down : If list.SelectedIndex < list.Items.Count - 1 Then list.SelectedIndex += 1
                    Case Keys.Enter : PickFromList(Nothing, EventArgs.Empty)
                    Case Keys.Escape : HideList()
                End Select
                If k = Keys.Up OrElse k = Keys.Down OrElse k = Keys.Enter OrElse k = Keys.Escape Then e.Handled = True : Return
            End If
            Select Case k
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    If e.Alt AndAlso k = Keys.Down Then OpenList() : e.Handled = True : Return
                    CommitEdit()
                Case Keys.Escape
                    If editing Then editing = False : Redraw()
                Case Keys.F2
                    If CanEdit(aRow, aCol) AndAlso Column(aCol).CellType <> CellTypeEnum.CheckBox Then
                        buffer = cells(aRow)(aCol).Text : editing = True : Redraw()
                    End If
                Case Keys.F4
                    OpenList()
                Case Keys.Delete
                    If Not editing AndAlso CanEdit(aRow, aCol) Then SetText(aRow, aCol, "", True)
            End Select
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            Select Case k
                Case Keys.Enter : MoveNext(False)
                Case Keys.Tab : MoveNext(e.Shift)
                Case Keys.Left : MoveNext(True)
                Case Keys.Right : MoveNext(False)
                Case Keys.Up : If aRow > 1 Then MoveTo(aRow - 1, aCol)
                Case Keys.Down : If aRow + 1 < Rows Then MoveTo(aRow + 1, aCol)
            End Select
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not CanEdit(aRow, aCol) Then Return
            Dim ch As Char = e.KeyChar
            Dim col As GridColumn = Column(aCol)
            If col.CellType = CellTypeEnum.CheckBox Then
                If ch = " "c Then SetText(aRow, aCol, If(IsChecked(cells(aRow)(aCol).Text), "0", "1"), True)
                Return
            End If
            If ch = ChrW(8) Then
                If Not editing Then buffer = cells(aRow)(aCol).Text : editing = True
                If buffer.Length > 0 Then buffer = buffer.Substring(0, buffer.Length - 1)
                Redraw()
                Return
            End If
            If Char.IsControl(ch) Then Return
            Dim candidate As String = If(editing, buffer, "") & ch
            If Not Allowed(col, candidate) Then
                RaiseEvent MaskError(Me, New MaskErrorEventArgs(aRow, aCol, candidate))
                Return
            End If
            buffer = candidate : editing = True
            e.Handled = True
            Redraw()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If CanFocus AndAlso Not Focused Then [Select]()
            MyBase.OnMouseDown(e)
            Dim r, c As Integer
            If e.Button <> MouseButtons.Left OrElse Not HitTest(e.Location, r, c) OrElse r < 1 OrElse c < 1 Then Return
            MoveTo(r, c)
            If aRow <> r OrElse aCol <> c Then Return
            Dim col As GridColumn = Column(c)
            Dim onButton As Boolean = ButtonRect(CellRect(r, c)).Contains(e.Location)
            If col.CellType = CellTypeEnum.CheckBox AndAlso CanEdit(r, c) Then
                SetText(r, c, If(IsChecked(cells(r)(c).Text), "0", "1"), True)
            ElseIf col.CellType = CellTypeEnum.Button AndAlso onButton Then
                RaiseEvent ButtonClick(Me, New ButtonClickEventArgs(r, c))
            ElseIf col.IsCombo AndAlso onButton Then
                OpenList()
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If CanEdit(aRow, aCol) AndAlso Column(aCol).CellType <> CellTypeEnum.CheckBox AndAlso Not editing Then
                buffer = cells(aRow)(aCol).Text : editing = True : Redraw()
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vbar.Visible Then
                vbar.Value = Math.Max(vbar.Minimum, Math.Min(vbar.Maximum - vbar.LargeChange + 1, vbar.Value - Math.Sign(e.Delta) * 3))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            CommitEdit()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            Invalidate()
            ' Mono's Focus() on a UserControl leaves the form's ActiveControl as it was, so Enter,
            ' Leave and Validating would not follow; Select() records the grid as active.
            Dim cc As ContainerControl = If(Parent Is Nothing, Nothing, TryCast(Parent.GetContainerControl(), ContainerControl))
            If cc IsNot Nothing AndAlso cc.ActiveControl IsNot Me Then [Select]()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            CommitEdit()
            Invalidate()
            If list IsNot Nothing AndAlso list.Visible AndAlso IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf HideListUnlessFocused))
            MyBase.OnLostFocus(e)
        End Sub

        ' ---- the drop-down list of ComboBox columns ------------------------------------------

        Private Sub OpenList()
            Dim col As GridColumn = Column(aCol)
            If Not col.IsCombo OrElse Not CanEdit(aRow, aCol) OrElse col.Combo.Locked OrElse col.Combo.Count = 0 Then Return
            CommitEdit()
            If list Is Nothing Then
                list = New ListBox()
                list.IntegralHeight = False
                AddHandler list.Click, AddressOf PickFromList
            End If
            list.Items.Clear()
            For i As Integer = 0 To col.Combo.Count - 1 : list.Items.Add(col.Combo.DisplayText(i)) : Next
            list.SelectedIndex = col.Combo.SelectedIndex
            listRow = aRow : listCol = aCol
            Dim host As Control = If(CType(FindForm(), Control), Me)
            Dim rc As Rectangle = CellRect(aRow, aCol)
            Dim p As Point = host.PointToClient(PointToScreen(New Point(rc.X, rc.Bottom)))
            list.Font = Font
            list.SetBounds(p.X, p.Y, Math.Max(rc.Width, 120), Math.Min(8, col.Combo.Count) * list.ItemHeight + 4)
            If list.Parent IsNot host Then host.Controls.Add(list)
            list.Visible = True
            list.BringToFront()
        End Sub

        Private Sub PickFromList(ByVal sender As Object, ByVal e As EventArgs)
            Dim i As Integer = list.SelectedIndex
            HideList()
            If i < 0 Then Return
            Dim combo As FlexCell.ComboBox = Column(listCol).Combo
            combo.SelectedIndex = i
            SetText(listRow, listCol, combo.DisplayText(i), True)
            If CanFocus Then Focus()
        End Sub

        Private Sub HideList()
            If list IsNot Nothing Then list.Visible = False
        End Sub

        Private Sub HideListUnlessFocused()
            If list IsNot Nothing AndAlso Not list.Focused Then HideList()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso list IsNot Nothing AndAlso list.Parent IsNot Me Then list.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ' Scroll bars that never take the focus from the grid.
        Private Class NoFocusVBar
            Inherits VScrollBar
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
                TabStop = False
            End Sub
        End Class

        Private Class NoFocusHBar
            Inherits HScrollBar
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
                TabStop = False
            End Sub
        End Class
    End Class
End Namespace
