' Stand-in for the FlexCell.Grid table control, which no registry serves. A DataGridView holds the
' cells and shows them. Row 0 is the header row and column 0 the fixed column. ExportToExcel writes
' an Excel 97-2003 .xls file through NPOI. There is no printer here, so PrintPreview draws the pages
' itself in a window.
Public Class Grid
    Inherits UserControl

    Private ReadOnly view As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True,
        .ColumnHeadersVisible = False, .RowHeadersVisible = False, .AllowUserToAddRows = False}

    Public Sub New()
        view.ColumnCount = 1
        Controls.Add(view)
    End Sub

    Public Property CheckedImage As Bitmap
    Public Property UncheckedImage As Bitmap

    Public Shadows Property DefaultFont As Font
        Get
            Return view.DefaultCellStyle.Font
        End Get
        Set(ByVal value As Font)
            view.DefaultCellStyle.Font = value
        End Set
    End Property

    Public Property GridColor As Color
        Get
            Return view.GridColor
        End Get
        Set(ByVal value As Color)
            view.GridColor = value
        End Set
    End Property

    Public Property BackColorBkg As Color
        Get
            Return view.BackgroundColor
        End Get
        Set(ByVal value As Color)
            view.BackgroundColor = value
        End Set
    End Property

    Public Property Rows As Integer
        Get
            Return view.RowCount
        End Get
        Set(ByVal value As Integer)
            view.RowCount = value
        End Set
    End Property

    Public Property Cols As Integer
        Get
            Return view.ColumnCount
        End Get
        Set(ByVal value As Integer)
            view.ColumnCount = value
        End Set
    End Property

    Public ReadOnly Property FixedCols As Integer = 1

    Public Function Cell(ByVal row As Integer, ByVal col As Integer) As Cell
        Return New Cell(view, row, col)
    End Function

    Public Function Column(ByVal col As Integer) As DataGridViewColumn
        Return view.Columns(col)
    End Function

    ''' <summary>
    ''' Writes the cells to an Excel 97-2003 file, with the header row and the fixed columns when
    ''' asked. Returns False when the file cannot be written.
    ''' </summary>
    Public Function ExportToExcel(ByVal fileName As String, ByVal withHeaderRow As Boolean, ByVal withFixedCols As Boolean) As Boolean
        Dim firstRow As Integer = If(withHeaderRow, 0, 1)
        Dim firstCol As Integer = If(withFixedCols, 0, FixedCols)
        Try
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim sheet = book.CreateSheet("Sheet1")
            For r As Integer = firstRow To Rows - 1
                Dim sheetRow = sheet.CreateRow(r - firstRow)
                For c As Integer = firstCol To Cols - 1
                    sheetRow.CreateCell(c - firstCol).SetCellValue(Cell(r, c).Text)
                Next
            Next
            Using file As New IO.FileStream(fileName, IO.FileMode.Create)
                book.Write(file)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Shows the cells laid out on A4 pages, one below the other.</summary>
    Public Sub PrintPreview(ByVal showModal As Boolean)
        Dim preview As New Form With {.Text = "Print Preview", .Size = New Size(900, 700)}
        preview.Controls.Add(New PreviewPages(Me))
        If showModal Then
            preview.ShowDialog()
        Else
            preview.Show()
        End If
    End Sub

    Private Class PreviewPages
        Inherits Panel
        Private Const PAGE_WIDTH As Integer = 827, PAGE_HEIGHT As Integer = 1169, PAGE_MARGIN As Integer = 60
        Private Const ROW_HEIGHT As Integer = 20, GAP As Integer = 20
        Private ReadOnly grid As Grid
        Private ReadOnly rowsPerPage As Integer = (PAGE_HEIGHT - 2 * PAGE_MARGIN) \ ROW_HEIGHT

        Public Sub New(ByVal grid As Grid)
            Me.grid = grid
            Dock = DockStyle.Fill
            AutoScroll = True
            DoubleBuffered = True
            BackColor = Color.Gray
            Dim pages As Integer = Math.Max(1, (grid.Rows + rowsPerPage - 1) \ rowsPerPage)
            AutoScrollMinSize = New Size(PAGE_WIDTH + 2 * GAP, pages * (PAGE_HEIGHT + GAP) + GAP)
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            For r As Integer = 0 To grid.Rows - 1
                Dim page As Integer = r \ rowsPerPage
                Dim top As Integer = AutoScrollPosition.Y + GAP + page * (PAGE_HEIGHT + GAP)
                If r Mod rowsPerPage = 0 Then
                    g.FillRectangle(Brushes.White, AutoScrollPosition.X + GAP, top, PAGE_WIDTH, PAGE_HEIGHT)
                End If
                Dim y As Integer = top + PAGE_MARGIN + (r Mod rowsPerPage) * ROW_HEIGHT
                If y + ROW_HEIGHT < e.ClipRectangle.Top OrElse y > e.ClipRectangle.Bottom Then
                    Continue For
                End If
                Dim x As Integer = AutoScrollPosition.X + GAP + PAGE_MARGIN
                For c As Integer = 0 To grid.Cols - 1
                    Dim w As Integer = grid.Column(c).Width
                    g.DrawRectangle(Pens.Black, x, y, w, ROW_HEIGHT)
                    g.DrawString(grid.Cell(r, c).Text, grid.Font, Brushes.Black, x + 2, y + 4)
                    x += w
                Next
            Next
        End Sub
    End Class
End Class

''' <summary>One cell of the grid: its text, back colour and scrolling into view.</summary>
Public Class Cell
    Private ReadOnly view As DataGridView
    Private ReadOnly row As Integer, col As Integer

    Friend Sub New(ByVal view As DataGridView, ByVal row As Integer, ByVal col As Integer)
        Me.view = view
        Me.row = row
        Me.col = col
    End Sub

    Public Property Text As String
        Get
            Return Convert.ToString(view(col, row).Value)
        End Get
        Set(ByVal value As String)
            view(col, row).Value = value
        End Set
    End Property

    Public Property BackColor As Color
        Get
            Return view(col, row).Style.BackColor
        End Get
        Set(ByVal value As Color)
            view(col, row).Style.BackColor = value
        End Set
    End Property

    ''' <summary>Makes the cell the current one, which scrolls it into view.</summary>
    Public Sub EnsureVisible()
        view.CurrentCell = view(col, row)
    End Sub
End Class
