Imports System.Drawing.Printing

''' <summary>
''' Prints a ListView as a table in the ListView's font: first the column headers on a band of
''' HeaderColor, then the rows. Each column is as wide as its widest text.
''' </summary>
Public Class PrintListView
    Public Enum SizeColumn
        AutoSitze
    End Enum

    Public AutoSizeColumn As SizeColumn = SizeColumn.AutoSitze
    Public HeaderColor As Color = Color.LightGray
    Public Landscape As Boolean = False

    Private List As ListView
    Private WithEvents Document As New PrintDocument
    Private NextRow As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal listview As ListView)
        List = listview
    End Sub

    ''' <summary>
    ''' Shows the print preview as a modal dialog. It can be printed from there. The preview needs
    ''' an installed printer (under Mono a CUPS printer); without one the pages are shown in a
    ''' plain window instead.
    ''' </summary>
    Public Sub Preview()
        If Not Document.PrinterSettings.IsValid Then
            PagesPreview()
            Return
        End If
        Document.DefaultPageSettings.Landscape = Landscape
        Using Dialog As New PrintPreviewDialog
            Dialog.Document = Document
            Dialog.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Without a printer the page settings can't be read, so the pages are drawn on A4 sheets in
    ''' hundredths of an inch with margins of one inch, one under the other.
    ''' </summary>
    Private Sub PagesPreview()
        Dim Page As New Rectangle(0, 0, 827, 1169)
        If Landscape Then Page.Size = New Size(1169, 827)
        Dim Pages As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        Dim Args As PrintPageEventArgs
        NextRow = 0
        Do
            Dim Sheet As New Bitmap(Page.Width, Page.Height)
            Using g As Graphics = Graphics.FromImage(Sheet)
                g.Clear(Color.White)
                Args = New PrintPageEventArgs(g, Rectangle.Inflate(Page, -100, -100), Page, New PageSettings)
                Document_PrintPage(Document, Args)
            End Using
            Pages.Controls.Add(New PictureBox With {.Image = Sheet, .SizeMode = PictureBoxSizeMode.AutoSize})
        Loop While Args.HasMorePages
        Using Window As New Form With {.Text = Document.DocumentName, .Size = New Size(Math.Min(Page.Width + 50, 1000), 700)}
            Window.Controls.Add(Pages)
            Window.ShowDialog()
        End Using
    End Sub

    Private Sub Document_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Document.BeginPrint
        NextRow = 0
    End Sub

    Private Sub Document_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Document.PrintPage
        Dim Columns As Integer = List.Columns.Count
        Dim Widths(Columns - 1) As Single
        Dim LineHeight As Single = List.Font.GetHeight(e.Graphics) + 4
        Dim y As Single = e.MarginBounds.Top
        For c As Integer = 0 To Columns - 1
            Widths(c) = e.Graphics.MeasureString(List.Columns(c).Text, List.Font).Width
            For Each Item As ListViewItem In List.Items
                If c < Item.SubItems.Count Then Widths(c) = Math.Max(Widths(c), e.Graphics.MeasureString(Item.SubItems(c).Text, List.Font).Width)
            Next
            Widths(c) += 8
        Next
        Dim Header(Columns - 1) As String
        For c As Integer = 0 To Columns - 1
            Header(c) = List.Columns(c).Text
        Next
        Using Band As New SolidBrush(HeaderColor)
            e.Graphics.FillRectangle(Band, e.MarginBounds.Left, y, Widths.Sum, LineHeight)
        End Using
        PrintRow(e.Graphics, Header, Widths, e.MarginBounds.Left, y, LineHeight)
        y += LineHeight
        Do While NextRow < List.Items.Count AndAlso y + LineHeight <= e.MarginBounds.Bottom
            Dim Cells(Columns - 1) As String
            For c As Integer = 0 To Math.Min(Columns, List.Items(NextRow).SubItems.Count) - 1
                Cells(c) = List.Items(NextRow).SubItems(c).Text
            Next
            PrintRow(e.Graphics, Cells, Widths, e.MarginBounds.Left, y, LineHeight)
            y += LineHeight
            NextRow += 1
        Loop
        e.HasMorePages = NextRow < List.Items.Count
    End Sub

    Private Sub PrintRow(ByVal g As Graphics, ByVal cells() As String, ByVal widths() As Single, ByVal x As Single, ByVal y As Single, ByVal height As Single)
        For c As Integer = 0 To cells.Length - 1
            g.DrawString(cells(c), List.Font, Brushes.Black, x + 4, y + 2)
            g.DrawRectangle(Pens.Gray, x, y, widths(c), height)
            x += widths(c)
        Next
    End Sub
End Class
