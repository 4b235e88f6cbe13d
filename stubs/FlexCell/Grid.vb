' Stands in for the FlexCell grid control (FlexCell.Grid), written from the calls POS VelraTec makes on
' it: an owner-drawn Windows Forms control holding its own cell store. Cell(row, col) is 0-based; row 0
' is the fixed header row and column 0 the fixed row-number column, and Rows/Cols count them. The user
' edits a cell by typing into it (a ComboBox column also by F4 or a click, a CheckBox column by Space
' or a click); that raises CellChanging and CellChange. Changes made through code raise neither.
Imports System.Data
Imports System.Drawing.Printing

Namespace FlexCell

    Public Class Grid
        Inherits Control

#Region " Enums and event arguments "
        Public Enum CellTypeEnum
            Normal
            TextBox
            ComboBox
            CheckBox
            Button
            Calendar
            Hyperlink
            ColorPicker
        End Enum

        ' Number and Digit take digits only, RealNumber also a sign and a decimal point, Letter
        ' letters only; Upper and Lower change the case of what is typed.
        Public Enum MaskEnum
            None = 0
            DefaultMask = 0
            Number = 1
            Numeric = 1
            RealNumber = 2
            Digit = 3
            Digital = 3
            Upper = 4
            UpperCase = 4
            Lower = 5
            Letter = 6
        End Enum

        ' General puts numbers right and text left. The search grid sets the raw number 10 (LeftCenter).
        Public Enum AlignmentEnum
            General = 0
            LeftCenter = 10
            CenterCenter = 11
            RightCenter = 12
        End Enum

        Public Enum BorderStyleEnum
            None
            FixedSingle
            Flat
            FlatSolid
            StandardInset
        End Enum

        Public Enum SelectionModeEnum
            Cell
            ByRow
        End Enum

        Public Enum FixedRowColStyleEnum
            Normal
            XP
            HighLightWithRaised
        End Enum

        Public Class RowColChangeEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal Row As Integer, ByVal Col As Integer)
                Me.Row = Row : Me.Col = Col
            End Sub
        End Class

        Public Class CellChangingEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal Row As Integer, ByVal Col As Integer)
                Me.Row = Row : Me.Col = Col
            End Sub
        End Class

        Public Class CellChangeEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal Row As Integer, ByVal Col As Integer)
                Me.Row = Row : Me.Col = Col
            End Sub
        End Class

        Public Class ButtonClickEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer, Col As Integer
            Public Sub New(ByVal Row As Integer, ByVal Col As Integer)
                Me.Row = Row : Me.Col = Col
            End Sub
        End Class

        Public Class LeaveRowEventArgs
            Inherits EventArgs
            Public ReadOnly Row As Integer
            Public Sub New(ByVal Row As Integer)
                Me.Row = Row
            End Sub
        End Class
#End Region

        ' RowColChange: the user or SetFocus lands on a cell other than the one last reported (so also
        ' on the cell the grid starts on). LeaveRow: the user is moving off a data row. CellChanging,
        ' then CellChange: the user changed a cell's text (the new text is already in the cell).
        Public Event RowColChange(ByVal Sender As Object, ByVal e As RowColChangeEventArgs)
        Public Event CellChanging(ByVal Sender As Object, ByVal e As CellChangingEventArgs)
        Public Event CellChange(ByVal Sender As Object, ByVal e As CellChangeEventArgs)
        Public Event LeaveRow(ByVal Sender As Object, ByVal e As LeaveRowEventArgs)
        Public Event ButtonClick(ByVal Sender As Object, ByVal e As ButtonClickEventArgs)

        Private ReadOnly mRowList As New List(Of RowData)
        Private ReadOnly mColList As New List(Of FlexCell.Column)
        Private ReadOnly mCombos As New Dictionary(Of Integer, FlexCell.ComboBox)
        Private ReadOnly mPageSetup As New FlexCell.PageSetup
        ' Active cell, first scrolled row and column, the area the cells are drawn in.
        Private mRow As Integer = 1, mCol As Integer = 1, mTop As Integer = 1, mLeft As Integer = 1
        ' The cell RowColChange last reported (none yet).
        Private mToldRow As Integer = -1, mToldCol As Integer = -1
        Private mBody As Rectangle
        Private mEditing As Boolean, mEditRow As Integer, mEditCol As Integer
        Private WithEvents EditText As New EditTextBox
        Private WithEvents EditCombo As New EditComboBox
        Private WithEvents VBar As New VScrollBar
        Private WithEvents HBar As New HScrollBar
        Private mDataSource As Object
        Private mDefaultFont As Font
        Private mBorderStyle As BorderStyleEnum = BorderStyleEnum.FixedSingle
        Private mDefaultRowHeight As Short = 20
        Private mAutoRedraw As Boolean = True, mSettingBars As Boolean

        Public Property Locked As Boolean
        Public Property DisplayRowNumber As Boolean
        Public Property AllowUserSort As Boolean
        Public Property SelectionMode As SelectionModeEnum
        Public Property FixedRowColStyle As FixedRowColStyleEnum
        Public Property NullText As String = ""
        Public Property CheckedImage As Image
        Public Property UncheckedImage As Image
        Public Property BackColor1 As Color = Color.White
        Public Property BackColor2 As Color = Color.White
        Public Property BackColorActiveCellSel As Color = SystemColors.Highlight
        Public Property BackColorBkg As Color = SystemColors.AppWorkspace
        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property BackColorFixedSel As Color = SystemColors.ControlDark
        Public Property BackColorSel As Color = Color.LightCyan
        Public Property BorderColor As Color = Color.Gray
        Public Property CellBorderColor As Color = Color.Silver
        Public Property CellBorderColorFixed As Color = Color.Gray
        Public Property GridColor As Color = Color.Silver
        Public Property SelectionBorderColor As Color = Color.Black

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            EditText.Visible = False : EditCombo.Visible = False : VBar.Visible = False : HBar.Visible = False
            VBar.TabStop = False : HBar.TabStop = False
            EditCombo.DropDownStyle = ComboBoxStyle.DropDown
            Controls.AddRange(New Control() {EditText, EditCombo, VBar, HBar})
            SetCols(1) : SetRows(1)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(240, 150)
            End Get
        End Property

#Region " Cells, rows and columns "
        Public Property Rows As Integer
            Get
                Return mRowList.Count
            End Get
            Set(ByVal value As Integer)
                ' A grid bound to a DataSource keeps the source's rows (FrmPurchaseOrderRecv formats
                ' its detail grid after binding, which sets Rows = 2); rows can be added after them.
                Dim View As DataView = ViewOf(mDataSource)
                SetRows(If(View Is Nothing, value, Math.Max(value, View.Count + 1)))
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mColList.Count
            End Get
            Set(ByVal value As Integer)
                ' A grid bound to a DataSource keeps the source's columns (the MDI's search grid
                ' sets Cols = 3 after binding and still reads every column of the row).
                If ViewOf(mDataSource) Is Nothing Then SetCols(value)
            End Set
        End Property

        Public Function Cell(ByVal Row As Integer, ByVal Col As Integer) As FlexCell.Cell
            Return New FlexCell.Cell(Me, Row, Col)
        End Function

        Public Function Column(ByVal Col As Integer) As FlexCell.Column
            If Col >= 0 AndAlso Col < mColList.Count Then Return mColList(Col)
            Return New FlexCell.Column(Nothing, 0)
        End Function

        Public Function Row(ByVal Index As Integer) As FlexCell.Row
            Return New FlexCell.Row(Me, Index)
        End Function

        Public ReadOnly Property ActiveCell As FlexCell.ActiveCell
            Get
                Return New FlexCell.ActiveCell(Me)
            End Get
        End Property

        ' The drop-down list of column Col, made when first asked for.
        Public Function ComboBox(ByVal Col As Integer) As FlexCell.ComboBox
            If Not mCombos.ContainsKey(Col) Then mCombos(Col) = New FlexCell.ComboBox
            Return mCombos(Col)
        End Function

        Public ReadOnly Property PageSetup As FlexCell.PageSetup
            Get
                Return mPageSetup
            End Get
        End Property

        ' Copies the records of a DataTable or DataView into the cells: row 0 takes the column names,
        ' and Rows/Cols become records + 1 and fields + 1.
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Dim View As DataView = ViewOf(value)
                If View Is Nothing Then Return
                EndEdit(False)
                mRowList.Clear()
                SetCols(View.Table.Columns.Count + 1)
                SetRows(View.Count + 1)
                For c As Integer = 0 To View.Table.Columns.Count - 1
                    mRowList(0).Cells(c + 1).Text = View.Table.Columns(c).ColumnName
                    For r As Integer = 0 To View.Count - 1
                        mRowList(r + 1).Cells(c + 1).Text = ToText(View(r)(c))
                    Next
                Next
                Redraw()
            End Set
        End Property

        Friend Shared Function ViewOf(ByVal Source As Object) As DataView
            If TypeOf Source Is DataView Then Return DirectCast(Source, DataView)
            If TypeOf Source Is DataTable Then Return DirectCast(Source, DataTable).DefaultView
            Return Nothing
        End Function

        Friend Shared Function ToText(ByVal Value As Object) As String
            If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
            Try
                Return CStr(Value)
            Catch ex As InvalidCastException
                Return Value.ToString()
            End Try
        End Function

        Friend Function Data(ByVal r As Integer, ByVal c As Integer) As CellData
            If r < 0 OrElse c < 0 OrElse r >= mRowList.Count OrElse c >= mColList.Count Then Return Nothing
            Return mRowList(r).Cells(c)
        End Function

        ' The active cell as the caller sees it, kept inside the grid.
        Friend ReadOnly Property ActRow As Integer
            Get
                Return Math.Max(0, Math.Min(mRow, Rows - 1))
            End Get
        End Property

        Friend ReadOnly Property ActCol As Integer
            Get
                Return Math.Max(0, Math.Min(mCol, Cols - 1))
            End Get
        End Property

        Private Function NewRow() As RowData
            Dim Rd As New RowData
            For c As Integer = 1 To mColList.Count
                Rd.Cells.Add(New CellData)
            Next
            Return Rd
        End Function

        Private Sub SetRows(ByVal n As Integer)
            n = Math.Max(n, 0)
            If n = mRowList.Count Then Return
            EndEdit(False)
            While mRowList.Count < n
                mRowList.Add(NewRow())
            End While
            If mRowList.Count > n Then mRowList.RemoveRange(n, mRowList.Count - n)
            LayoutChanged()
        End Sub

        Private Sub SetCols(ByVal n As Integer)
            n = Math.Max(n, 0)
            If n = mColList.Count Then Return
            EndEdit(False)
            While mColList.Count < n
                mColList.Add(New FlexCell.Column(Me, If(mColList.Count = 0, 36, 70)))
            End While
            If mColList.Count > n Then mColList.RemoveRange(n, mColList.Count - n)
            For Each Rd As RowData In mRowList
                While Rd.Cells.Count < n
                    Rd.Cells.Add(New CellData)
                End While
                If Rd.Cells.Count > n Then Rd.Cells.RemoveRange(n, Rd.Cells.Count - n)
            Next
            For Each k As Integer In New List(Of Integer)(mCombos.Keys)
                If k >= n Then mCombos.Remove(k)
            Next
            LayoutChanged()
        End Sub

        Friend Sub DeleteRow(ByVal r As Integer)
            If r < 1 OrElse r >= mRowList.Count Then Return
            EndEdit(False)
            mRowList.RemoveAt(r)
            LayoutChanged()
        End Sub

        Friend Function RowHeight(ByVal r As Integer) As Integer
            If r < 0 OrElse r >= mRowList.Count Then Return 0
            Return If(mRowList(r).Height > 0, mRowList(r).Height, mDefaultRowHeight)
        End Function

        Friend Sub SetRowHeight(ByVal r As Integer, ByVal h As Integer)
            If r < 0 OrElse r >= mRowList.Count Then Return
            mRowList(r).Height = Math.Max(h, 0)
            LayoutChanged()
        End Sub

        Friend Sub AutoFitColumn(ByVal Col As FlexCell.Column)
            Dim c As Integer = mColList.IndexOf(Col), w As Integer = 20
            If c < 0 Then Return
            For Each Rd As RowData In mRowList
                Dim d As CellData = Rd.Cells(c), f As Font = If(d.Font, DefaultFont)
                Using Fm As New Font(f, f.Style Or If(d.FontBold, FontStyle.Bold, FontStyle.Regular))
                    w = Math.Max(w, TextRenderer.MeasureText(d.Text, Fm).Width + 8)
                End Using
            Next
            Col.Width = w
        End Sub
#End Region

#Region " Look "
        Public Shadows Property DefaultFont As Font
            Get
                Return If(mDefaultFont, Font)
            End Get
            Set(ByVal value As Font)
                mDefaultFont = value : Redraw()
            End Set
        End Property

        Public Property BorderStyle As BorderStyleEnum
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyleEnum)
                mBorderStyle = value : LayoutChanged()
            End Set
        End Property

        Public Property DefaultRowHeight As Short
            Get
                Return mDefaultRowHeight
            End Get
            Set(ByVal value As Short)
                mDefaultRowHeight = value : LayoutChanged()
            End Set
        End Property

        ' False holds back repainting while code fills the grid.
        Public Property AutoRedraw As Boolean
            Get
                Return mAutoRedraw
            End Get
            Set(ByVal value As Boolean)
                mAutoRedraw = value : Redraw()
            End Set
        End Property

        Friend Sub Redraw()
            If mAutoRedraw Then Invalidate()
        End Sub

        ' After a change of rows, columns or sizes: keeps the active and first shown cells inside the
        ' grid and sets the scroll bars.
        Friend Sub LayoutChanged()
            If mRow >= Rows Then mRow = Math.Max(Rows - 1, 1)
            If mCol >= Cols Then mCol = Math.Max(Cols - 1, 1)
            Dim b As Integer = If(mBorderStyle = BorderStyleEnum.None, 0, If(mBorderStyle = BorderStyleEnum.StandardInset, 2, 1))
            Dim w As Integer = ClientSize.Width - 2 * b, h As Integer = ClientSize.Height - 2 * b
            Dim TotW As Integer = 0, TotH As Integer = 0
            For Each C As FlexCell.Column In mColList
                TotW += C.Width
            Next
            For r As Integer = 0 To Rows - 1
                TotH += RowHeight(r)
            Next
            Dim NeedV As Boolean = TotH > h, NeedH As Boolean = TotW > w
            If NeedV Then w -= SystemInformation.VerticalScrollBarWidth : NeedH = TotW > w
            If NeedH Then h -= SystemInformation.HorizontalScrollBarHeight
            If NeedH AndAlso Not NeedV AndAlso TotH > h Then NeedV = True : w -= SystemInformation.VerticalScrollBarWidth
            mBody = New Rectangle(b, b, Math.Max(w, 0), Math.Max(h, 0))
            ' The last first-row (and first-column) that still shows the end of the grid.
            Dim MaxTop As Integer = Math.Max(Rows - 1, 1), Used As Integer = RowHeight(0) + RowHeight(MaxTop)
            While MaxTop > 1 AndAlso Used + RowHeight(MaxTop - 1) <= h
                MaxTop -= 1 : Used += RowHeight(MaxTop)
            End While
            Dim MaxLeft As Integer = Math.Max(Cols - 1, 1)
            Used = If(Cols > 0, mColList(0).Width, 0) + If(Cols > 1, mColList(MaxLeft).Width, 0)
            While MaxLeft > 1 AndAlso Used + mColList(MaxLeft - 1).Width <= w
                MaxLeft -= 1 : Used += mColList(MaxLeft).Width
            End While
            mTop = Math.Max(Math.Min(mTop, MaxTop), 1) : mLeft = Math.Max(Math.Min(mLeft, MaxLeft), 1)
            mSettingBars = True
            SetBar(VBar, NeedV AndAlso Rows > 2, Rows - 1, Rows - MaxTop, mTop, New Rectangle(b + w, b, SystemInformation.VerticalScrollBarWidth, h))
            SetBar(HBar, NeedH AndAlso Cols > 2, Cols - 1, Cols - MaxLeft, mLeft, New Rectangle(b, b + h, w, SystemInformation.HorizontalScrollBarHeight))
            mSettingBars = False
            Redraw()
        End Sub

        Private Sub SetBar(ByVal Bar As ScrollBar, ByVal Show As Boolean, ByVal Max As Integer, ByVal Page As Integer, ByVal Value As Integer, ByVal Bounds As Rectangle)
            If Show Then
                Bar.Minimum = 1 : Bar.Maximum = Math.Max(Max, 1) : Bar.LargeChange = Math.Max(Page, 1)
                Bar.Value = Math.Max(Math.Min(Value, Bar.Maximum), 1)
                Bar.Bounds = Bounds
            End If
            Bar.Visible = Show
        End Sub

        Private Sub Bar_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VBar.ValueChanged, HBar.ValueChanged
            If mSettingBars Then Return
            If mEditing Then EndEdit(True)
            If VBar.Visible Then mTop = VBar.Value
            If HBar.Visible Then mLeft = HBar.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If mEditing Then EndEdit(True)
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If mEditing Then EndEdit(True)
            mTop -= Math.Sign(e.Delta) * 3
            LayoutChanged()
        End Sub

        ' Rows (or columns) on screen as {index, start, size}: the fixed one, then from the first
        ' scrolled one on. Hidden columns are left out.
        Private Function RowSpans() As List(Of Integer())
            Dim L As New List(Of Integer()), y As Integer = mBody.Top, r As Integer = 0
            While r < Rows AndAlso y < mBody.Bottom
                L.Add(New Integer() {r, y, RowHeight(r)}) : y += RowHeight(r)
                r = If(r = 0, mTop, r + 1)
            End While
            Return L
        End Function

        Private Function ColSpans() As List(Of Integer())
            Dim L As New List(Of Integer()), x As Integer = mBody.Left, c As Integer = 0
            While c < Cols AndAlso x < mBody.Right
                Dim w As Integer = mColList(c).Width
                If w > 0 Then L.Add(New Integer() {c, x, w}) : x += w
                c = If(c = 0, mLeft, c + 1)
            End While
            Return L
        End Function

        Private Function CellRect(ByVal r As Integer, ByVal c As Integer) As Rectangle
            For Each Rs As Integer() In RowSpans()
                If Rs(0) = r Then
                    For Each Cs As Integer() In ColSpans()
                        If Cs(0) = c Then Return Rectangle.Intersect(New Rectangle(Cs(1), Rs(1), Cs(2), Rs(2)), mBody)
                    Next
                End If
            Next
            Return Rectangle.Empty
        End Function

        ' The cell under a point, as (column, row), or (-1, -1).
        Private Function HitCell(ByVal p As Point) As Point
            If Not mBody.Contains(p) Then Return New Point(-1, -1)
            For Each Rs As Integer() In RowSpans()
                If p.Y >= Rs(1) AndAlso p.Y < Rs(1) + Rs(2) Then
                    For Each Cs As Integer() In ColSpans()
                        If p.X >= Cs(1) AndAlso p.X < Cs(1) + Cs(2) Then Return New Point(Cs(0), Rs(0))
                    Next
                End If
            Next
            Return New Point(-1, -1)
        End Function

        ' Scrolls so that a data cell is wholly on screen.
        Private Sub EnsureVisible(ByVal r As Integer, ByVal c As Integer)
            If r >= 1 Then
                If r < mTop Then mTop = r
                Do While mTop < r
                    Dim h As Integer = RowHeight(0)
                    For i As Integer = mTop To r
                        h += RowHeight(i)
                    Next
                    If h <= mBody.Height Then Exit Do
                    mTop += 1
                Loop
            End If
            If c >= 1 AndAlso c < Cols AndAlso mColList(c).Width > 0 Then
                If c < mLeft Then mLeft = c
                Do While mLeft < c
                    Dim w As Integer = mColList(0).Width
                    For i As Integer = mLeft To c
                        w += mColList(i).Width
                    Next
                    If w <= mBody.Width Then Exit Do
                    mLeft += 1
                Loop
            End If
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColorBkg)
            If mBorderStyle = BorderStyleEnum.StandardInset Then
                ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            ElseIf mBorderStyle <> BorderStyleEnum.None Then
                Using P As New Pen(BorderColor)
                    g.DrawRectangle(P, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End Using
            End If
            g.SetClip(mBody)
            Dim Spans As List(Of Integer()) = ColSpans()
            For Each Rs As Integer() In RowSpans()
                For Each Cs As Integer() In Spans
                    DrawCell(g, Rs(0), Cs(0), New Rectangle(Cs(1), Rs(1), Cs(2), Rs(2)))
                Next
            Next
            Dim Act As Rectangle = CellRect(ActRow, ActCol)
            If ActRow > 0 AndAlso ActCol > 0 AndAlso Not Act.IsEmpty Then
                Using P As New Pen(If(ContainsFocus, SystemColors.Highlight, Color.Gray), 2)
                    g.DrawRectangle(P, Act.X + 1, Act.Y + 1, Act.Width - 2, Act.Height - 2)
                End Using
            End If
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal Rc As Rectangle)
            Dim d As CellData = mRowList(r).Cells(c), Col As FlexCell.Column = mColList(c)
            Dim IsFixed As Boolean = r = 0 OrElse c = 0
            Dim Back As Color = If(r Mod 2 = 1, BackColor1, BackColor2)
            If IsFixed Then
                Back = BackColorFixed
            ElseIf SelectionMode = SelectionModeEnum.ByRow AndAlso r = ActRow Then
                Back = BackColorSel
            End If
            If Not d.BackColor.IsEmpty AndAlso d.BackColor.A > 0 Then Back = d.BackColor
            Using B As New SolidBrush(Back)
                g.FillRectangle(B, Rc)
            End Using
            Using P As New Pen(If(IsFixed, CellBorderColorFixed, GridColor))
                g.DrawLine(P, Rc.Right - 1, Rc.Top, Rc.Right - 1, Rc.Bottom - 1)
                g.DrawLine(P, Rc.Left, Rc.Bottom - 1, Rc.Right - 1, Rc.Bottom - 1)
            End Using
            Dim Txt As String = d.Text
            If c = 0 AndAlso r > 0 AndAlso Txt = "" AndAlso DisplayRowNumber Then Txt = CStr(r)
            Dim Flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            If IsFixed OrElse Col.Alignment = AlignmentEnum.CenterCenter Then
                Flags = Flags Or TextFormatFlags.HorizontalCenter
            ElseIf Col.Alignment = AlignmentEnum.RightCenter OrElse (Col.Alignment <> AlignmentEnum.LeftCenter AndAlso IsNumeric(Txt)) Then
                Flags = Flags Or TextFormatFlags.Right
            End If
            If Not IsFixed Then
                Select Case Col.CellType
                    Case CellTypeEnum.CheckBox
                        Dim Box As New Rectangle(Rc.X + (Rc.Width - 13) \ 2, Rc.Y + (Rc.Height - 13) \ 2, 13, 13)
                        Dim Img As Image = If(Txt = "1", CheckedImage, UncheckedImage)
                        If Img IsNot Nothing Then
                            g.DrawImage(Img, Box)
                        Else
                            ControlPaint.DrawCheckBox(g, Box, If(Txt = "1", ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                        End If
                        Return
                    Case CellTypeEnum.Button
                        ControlPaint.DrawButton(g, Rectangle.Inflate(Rc, -1, -1), ButtonState.Normal)
                        Flags = Flags And Not TextFormatFlags.Right Or TextFormatFlags.HorizontalCenter
                    Case CellTypeEnum.ComboBox
                        If r = ActRow AndAlso c = ActCol Then
                            ControlPaint.DrawComboButton(g, New Rectangle(Rc.Right - 17, Rc.Y + 1, 16, Rc.Height - 3), ButtonState.Normal)
                            Rc.Width -= 17
                        End If
                End Select
            End If
            Dim Fnt As Font = If(d.Font, DefaultFont)
            Dim Style As FontStyle = Fnt.Style Or If(d.FontBold, FontStyle.Bold, FontStyle.Regular) Or If(d.FontUnderline, FontStyle.Underline, FontStyle.Regular)
            Dim Fore As Color = If(d.ForeColor.IsEmpty, ForeColor, d.ForeColor)
            Rc.Inflate(-2, 0)
            If Style = Fnt.Style Then
                TextRenderer.DrawText(g, Txt, Fnt, Rc, Fore, Flags)
            Else
                Using F As New Font(Fnt, Style)
                    TextRenderer.DrawText(g, Txt, F, Rc, Fore, Flags)
                End Using
            End If
        End Sub

        ' Reached by the keyboard, the grid reports the cell the user starts on (a click reports the
        ' cell clicked, which may not be on screen yet).
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If ActRow > 0 AndAlso MouseButtons = MouseButtons.None Then MoveTo(ActRow, ActCol, False)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
#End Region

#Region " Active cell and user input "
        ' Cell.SetFocus: the cell becomes the active one (RowColChange unless last reported) and the
        ' grid takes the focus. A cell outside the grid is ignored.
        Friend Sub FocusCell(ByVal r As Integer, ByVal c As Integer)
            If Data(r, c) Is Nothing Then Return
            MoveTo(r, c, False)
            Focus()
        End Sub

        Private Sub MoveTo(ByVal r As Integer, ByVal c As Integer, ByVal ByUser As Boolean)
            If mEditing Then EndEdit(True)
            If ByUser AndAlso r <> ActRow AndAlso ActRow > 0 Then
                RaiseEvent LeaveRow(Me, New LeaveRowEventArgs(ActRow))
                r = Math.Min(r, Rows - 1)
            End If
            If Data(r, c) Is Nothing Then Return
            EnsureVisible(r, c)
            If r = ActRow AndAlso c = ActCol AndAlso r = mToldRow AndAlso c = mToldCol Then Return
            mRow = r : mCol = c : mToldRow = r : mToldCol = c
            Redraw()
            RaiseEvent RowColChange(Me, New RowColChangeEventArgs(r, c))
        End Sub

        ' The next shown column in the row, going right (1) or left (-1); c itself when there is none.
        Private Function NextCol(ByVal c As Integer, ByVal Dir As Integer) As Integer
            Dim i As Integer = c + Dir
            While i >= 1 AndAlso i < Cols
                If mColList(i).Width > 0 Then Return i
                i += Dir
            End While
            Return c
        End Function

        Private Function Editable(ByVal r As Integer, ByVal c As Integer) As Boolean
            Dim d As CellData = Data(r, c)
            Return d IsNot Nothing AndAlso r > 0 AndAlso c > 0 AndAlso Not Locked AndAlso Not d.Locked AndAlso
                   Not mColList(c).Locked AndAlso mColList(c).Width > 0
        End Function

        Private Shared Function MaskAllows(ByVal Mask As MaskEnum, ByVal Ch As Char, ByVal Rest As String) As Boolean
            Select Case Mask
                Case MaskEnum.Number, MaskEnum.Digit
                    Return Char.IsDigit(Ch)
                Case MaskEnum.RealNumber
                    Return Char.IsDigit(Ch) OrElse (Ch = "."c AndAlso Not Rest.Contains(".")) OrElse (Ch = "-"c AndAlso Not Rest.Contains("-"))
                Case MaskEnum.Letter
                    Return Char.IsLetter(Ch)
            End Select
            Return True
        End Function

        ' A user edit: the text goes in, then CellChanging and CellChange are raised.
        Private Sub UserSetText(ByVal r As Integer, ByVal c As Integer, ByVal Value As String)
            Dim d As CellData = Data(r, c)
            If d Is Nothing OrElse d.Text = Value Then Return
            d.Text = Value
            Redraw()
            RaiseEvent CellChanging(Me, New CellChangingEventArgs(r, c))
            RaiseEvent CellChange(Me, New CellChangeEventArgs(r, c))
        End Sub

        ' The characters typed into the grid are its own (they edit its cells), not the form's mnemonics;
        ' Alt+letter still reaches the buttons.
        Protected Overrides Function IsInputChar(ByVal charCode As Char) As Boolean
            Return True
        End Function

        ' The grid keeps Tab (it does not move the focus on), so the Tab a text box sends for Down
        ' after its handler moved the focus into the grid leaves the focus there.
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' The grid's KeyDown handlers run first (a handler that moved the active cell to a cell the
        ' user can edit leaves it there); then Enter and Right move to the next shown column
        ' of the row, Left/Up/Down move as they say, and F4 opens a ComboBox cell's list.
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Dim r0 As Integer = ActRow, c0 As Integer = ActCol
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.Alt OrElse e.Control Then Return
            Dim r As Integer = ActRow, c As Integer = ActCol
            If (r <> r0 OrElse c <> c0) AndAlso Editable(r, c) Then Return
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Right
                    MoveTo(r, NextCol(c, 1), True)
                Case Keys.Left
                    MoveTo(r, NextCol(c, -1), True)
                Case Keys.Up
                    If r > 1 Then MoveTo(r - 1, Math.Max(c, 1), True)
                Case Keys.Down
                    If r < Rows - 1 Then MoveTo(r + 1, Math.Max(c, 1), True)
                Case Keys.F4
                    If Column(c).CellType = CellTypeEnum.ComboBox Then BeginEdit(Nothing, True)
            End Select
        End Sub

        ' The grid's KeyPress handlers run first (a character they turn into Chr(0) is dropped); a
        ' character then starts editing the active cell, Space ticks a CheckBox cell or presses a Button cell.
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse e.KeyChar = ChrW(0) Then Return
            Dim r As Integer = ActRow, c As Integer = ActCol
            If Not Editable(r, c) Then Return
            Select Case mColList(c).CellType
                Case CellTypeEnum.CheckBox
                    If e.KeyChar = " "c Then UserSetText(r, c, If(Data(r, c).Text = "1", "0", "1"))
                Case CellTypeEnum.Button
                    If e.KeyChar = " "c Then RaiseEvent ButtonClick(Me, New ButtonClickEventArgs(r, c))
                Case Else
                    If mEditing Then
                        ' Mono queues a key's character behind the keys typed after it, so keys typed
                        ' before the editor took the focus come here too: they go on into the editor.
                        Dim Editor As Object = If(EditCombo.Visible, CType(EditCombo, Control), EditText)
                        If Not Char.IsControl(e.KeyChar) AndAlso MaskAllows(mColList(c).Mask, e.KeyChar, Editor.Text) Then Editor.SelectedText = CStr(e.KeyChar)
                    ElseIf e.KeyChar = vbBack Then
                        BeginEdit("", False)
                    ElseIf Not Char.IsControl(e.KeyChar) AndAlso MaskAllows(mColList(c).Mask, e.KeyChar, "") Then
                        BeginEdit(CStr(e.KeyChar), False)
                    End If
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If mEditing Then EndEdit(True)
            Focus()
            MyBase.OnMouseDown(e)
            Dim Hit As Point = HitCell(e.Location)
            If e.Button <> MouseButtons.Left OrElse Hit.X < 1 OrElse Hit.Y < 1 Then Return
            MoveTo(Hit.Y, Hit.X, True)
            Dim r As Integer = Hit.Y, c As Integer = Hit.X
            If r <> ActRow OrElse c <> ActCol OrElse Not Editable(r, c) Then Return
            Select Case mColList(c).CellType
                Case CellTypeEnum.CheckBox
                    UserSetText(r, c, If(Data(r, c).Text = "1", "0", "1"))
                Case CellTypeEnum.ComboBox
                    BeginEdit(Nothing, True)
                Case CellTypeEnum.Button
                    RaiseEvent ButtonClick(Me, New ButtonClickEventArgs(r, c))
            End Select
        End Sub
#End Region

#Region " In-cell editing "
        ' Opens the editor on the active cell with the given text (Nothing: the cell's own text).
        Private Sub BeginEdit(ByVal Initial As String, ByVal DropDown As Boolean)
            Dim r As Integer = ActRow, c As Integer = ActCol
            If mEditing OrElse Not Editable(r, c) Then Return
            Dim IsCombo As Boolean = mColList(c).CellType = CellTypeEnum.ComboBox
            If IsCombo AndAlso ComboBox(c).Locked Then Return
            EnsureVisible(r, c)
            Dim Rc As Rectangle = CellRect(r, c)
            If Rc.Width < 4 OrElse Rc.Height < 4 Then Return
            Dim d As CellData = Data(r, c), Fnt As Font = If(d.Font, DefaultFont)
            mEditing = True : mEditRow = r : mEditCol = c
            Dim Editor As Control = EditText
            If IsCombo Then
                Dim List As FlexCell.ComboBox = ComboBox(c)
                EditCombo.Items.Clear()
                For i As Integer = 0 To List.Items.Count - 1
                    EditCombo.Items.Add(List.GetItemText(i))
                Next
                EditCombo.Font = Fnt
                If Initial Is Nothing Then
                    EditCombo.SelectedIndex = List.IndexOfValue(d.Text)
                    If EditCombo.SelectedIndex < 0 Then EditCombo.Text = d.Text
                Else
                    EditCombo.SelectedIndex = -1 : EditCombo.Text = Initial
                End If
                Editor = EditCombo
            Else
                Dim Mask As MaskEnum = mColList(c).Mask
                EditText.Font = Fnt
                EditText.MaxLength = If(mColList(c).MaxLength > 0, mColList(c).MaxLength, 32767)
                EditText.CharacterCasing = If(Mask = MaskEnum.Upper, CharacterCasing.Upper, If(Mask = MaskEnum.Lower, CharacterCasing.Lower, CharacterCasing.Normal))
                Initial = If(Initial, d.Text)
                EditText.Text = If(Mask = MaskEnum.Upper, UCase(Initial), If(Mask = MaskEnum.Lower, LCase(Initial), Initial))
            End If
            Editor.Bounds = Rc
            Editor.Visible = True
            Editor.BringToFront()
            Editor.Focus()
            If IsCombo Then
                EditCombo.Select(EditCombo.Text.Length, 0)
                If DropDown Then EditCombo.DroppedDown = True
            Else
                EditText.Select(EditText.TextLength, 0)
            End If
        End Sub

        ' Closes the editor; with Save the text it holds becomes a user edit of the cell (a ComboBox
        ' pick gives the item's value). The grid takes the focus back unless it is going elsewhere.
        Private Sub EndEdit(ByVal Save As Boolean, Optional ByVal Refocus As Boolean = True)
            If Not mEditing Then Return
            mEditing = False
            Dim Value As String
            Dim Editor As Control = If(EditCombo.Visible, CType(EditCombo, Control), EditText)
            If Editor Is EditCombo Then
                Dim List As FlexCell.ComboBox = ComboBox(mEditCol), i As Integer = EditCombo.SelectedIndex
                If i >= 0 AndAlso i < List.Items.Count AndAlso EditCombo.Text = List.GetItemText(i) Then
                    Value = List.GetItemValue(i)
                Else
                    Value = EditCombo.Text : i = -1
                End If
                If Save Then List.SelectedIndex = i
                EditCombo.DroppedDown = False
            Else
                Value = EditText.Text
            End If
            Dim HadFocus As Boolean = Editor.ContainsFocus
            If HadFocus AndAlso Refocus Then Focus()
            Editor.Visible = False
            If Save Then UserSetText(mEditRow, mEditCol, Value)
            Invalidate()
        End Sub

        ' Typed characters go through the grid's KeyPress handlers and the column's mask.
        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles EditText.KeyPress, EditCombo.KeyPress
            If Not mEditing Then e.Handled = True : Return
            MyBase.OnKeyPress(e)
            If e.KeyChar = ChrW(0) Then e.Handled = True
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Return
            Dim Rest As String = ""
            If sender Is EditText Then Rest = EditText.Text.Remove(EditText.SelectionStart, EditText.SelectionLength)
            If Not MaskAllows(Column(mEditCol).Mask, e.KeyChar, Rest) Then e.Handled = True
        End Sub

        ' Escape drops the edit. Enter, Up/Down, PageUp/PageDown, the function keys (F4 stays with a
        ' list) and Ctrl+Delete end the edit and then act as keys on the grid.
        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles EditText.KeyDown, EditCombo.KeyDown
            If Not mEditing Then Return
            Dim InList As Boolean = sender Is EditCombo, Pass As Boolean
            Select Case e.KeyCode
                Case Keys.Escape
                    e.Handled = True : e.SuppressKeyPress = True
                    EndEdit(False)
                    Return
                Case Keys.Enter, Keys.PageUp, Keys.PageDown
                    Pass = True
                Case Keys.Up, Keys.Down, Keys.F4
                    Pass = Not InList
                Case Keys.F1 To Keys.F24
                    Pass = True
                Case Keys.Delete
                    Pass = e.Control
            End Select
            If Not Pass Then Return
            e.Handled = True : e.SuppressKeyPress = True
            EndEdit(True)
            OnKeyDown(New KeyEventArgs(e.KeyData))
        End Sub

        Private Sub Editor_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles EditText.Leave, EditCombo.Leave
            If mEditing AndAlso Not EditCombo.DroppedDown Then EndEdit(True, False)
        End Sub

        ' A pick from the list ends the edit once the list has closed and the pick is in place; so
        ' does a list closed by going elsewhere.
        Private Sub EditCombo_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles EditCombo.DropDownClosed
            If mEditing AndAlso IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ListClosed))
        End Sub

        Private Sub ListClosed()
            If mEditing AndAlso EditCombo.Visible AndAlso (EditCombo.SelectedIndex >= 0 OrElse Not EditCombo.ContainsFocus) Then EndEdit(True, EditCombo.ContainsFocus)
        End Sub
#End Region

#Region " Printing "
        ' Shows the shown columns of every row, page by page, with the page setup's header and footer.
        Public Sub PrintPreview()
            Dim Doc As New PrintDocument, NextRow As Integer = 1, Page As Integer = 0
            With mPageSetup
                Doc.DefaultPageSettings.Landscape = .Landscape
                Doc.DefaultPageSettings.Margins = New Margins(CInt(.LeftMargin * 100), CInt(.RightMargin * 100), CInt(.HeaderMargin * 100), CInt((.BottomMargin + .FooterMargin) * 100))
            End With
            AddHandler Doc.BeginPrint, Sub(s As Object, e As PrintEventArgs)
                                           NextRow = 1 : Page = 0
                                       End Sub
            AddHandler Doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                          Page += 1
                                          NextRow = PrintPage(e, NextRow, Page)
                                      End Sub
            Using Dlg As New PrintPreviewDialog
                Dlg.Document = Doc
                Dlg.ShowDialog()
            End Using
        End Sub

        Private Function PrintPage(ByVal e As PrintPageEventArgs, ByVal r As Integer, ByVal Page As Integer) As Integer
            Dim g As Graphics = e.Graphics, M As Rectangle = e.MarginBounds, y As Single = M.Top
            Dim Center As New StringFormat With {.Alignment = StringAlignment.Center}
            Dim Hf As Font = If(mPageSetup.CenterHeaderFont, DefaultFont), Ff As Font = If(mPageSetup.CenterFooterFont, DefaultFont)
            If mPageSetup.CenterHeader <> "" Then
                g.DrawString(mPageSetup.CenterHeader, Hf, Brushes.Black, New RectangleF(M.Left, y, M.Width, M.Height), Center)
                y += g.MeasureString(mPageSetup.CenterHeader, Hf, M.Width).Height + 10
            End If
            Dim Shown As New List(Of Integer), Total As Integer = 0
            For c As Integer = 1 To Cols - 1
                If mColList(c).Width > 0 Then Shown.Add(c) : Total += mColList(c).Width
            Next
            Dim Scale As Single = If(Total > M.Width, CSng(M.Width / Total), 1.0F), h As Single = DefaultFont.GetHeight(g) + 6
            If mPageSetup.PrintFixedRow Then PrintRow(g, 0, Shown, Scale, M.Left, y, h) : y += h
            Do
                If r < Rows Then PrintRow(g, r, Shown, Scale, M.Left, y, h)
                y += h : r += 1
            Loop While r < Rows AndAlso y + h <= M.Bottom
            g.DrawString(mPageSetup.CenterFooter & "   " & (mPageSetup.FirstPageNumber + Page - 1), Ff, Brushes.Black, New RectangleF(M.Left, M.Bottom + 4, M.Width, e.PageBounds.Bottom - M.Bottom), Center)
            e.HasMorePages = r < Rows
            Return r
        End Function

        Private Sub PrintRow(ByVal g As Graphics, ByVal r As Integer, ByVal Shown As List(Of Integer), ByVal Scale As Single, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            Using Bold As New Font(DefaultFont, FontStyle.Bold), Fmt As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                For Each c As Integer In Shown
                    Dim w As Single = mColList(c).Width * Scale
                    If mPageSetup.PrintGridLines Then g.DrawRectangle(Pens.Black, x, y, w, h)
                    g.DrawString(mRowList(r).Cells(c).Text, If(r = 0, Bold, DefaultFont), Brushes.Black, New RectangleF(x + 2, y + 3, w - 4, h - 3), Fmt)
                    x += w
                Next
            End Using
        End Sub
#End Region

    End Class

End Namespace
