Imports System.Drawing.Printing

Namespace EMP
''' <summary>
''' Prints a DataView as a table under a title (DocumentName, in HeaderFont and HeaderBrush).
''' HeaderHeight and FooterHeight are in inches; the footer carries the page number. Rows that do
''' not fit go on to the next page.
''' </summary>
Public Class TabularReport
    Inherits PrintDocument

    Public DataView As DataView
    Public DetailBrush As Brush = Brushes.Black
    Public HeaderBrush As Brush = Brushes.Black
    Public HeaderFont As Font = New Font("Arial", 18, FontStyle.Regular, GraphicsUnit.Point)
    ''' <summary>
    ''' HeaderHeight and FooterHeight are multiplied by 100 because MarginBounds is in hundredths of
    ''' an inch. With a top margin of 100 and HeaderHeight 1, the title gets 100 units and the first
    ''' row starts at 200.
    ''' </summary>
    Public HeaderHeight As Integer = 1
    Public FooterHeight As Integer = 1

    Private colColumns As New List(Of ColumnInformation)
    ''' <summary>
    ''' intRow is the next DataView row to print and carries over from one page to the next. intPage
    ''' counts the pages printed so far.
    ''' </summary>
    Private intRow As Integer
    Private intPage As Integer

    Public Sub ClearColumns()
        colColumns.Clear()
    End Sub

    Public Sub AddColumn(ByVal col As ColumnInformation)
        colColumns.Add(col)
    End Sub

    Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
        ' Resetting here makes a second Print of the same document start again at row 0 and page
        ' 1.
        intRow = 0
        intPage = 0
        MyBase.OnBeginPrint(e)
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim g As Graphics = e.Graphics
        Dim rcPage As Rectangle = e.MarginBounds
        Dim sngTop As Single = rcPage.Top + HeaderHeight * 100
        Dim sngBottom As Single = rcPage.Bottom - FooterHeight * 100
        Dim intWeights As Integer = 0
        intPage += 1

        'title, then the footer with the page number
        g.DrawString(DocumentName, HeaderFont, HeaderBrush, New RectangleF(rcPage.Left, rcPage.Top, rcPage.Width, HeaderHeight * 100))
        Using fntFooter As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
            g.DrawString("Page " & intPage, fntFooter, DetailBrush, rcPage.Left, sngBottom + 10)
        End Using

        ' Each column's width is the page width times its weight divided by this total. Weights 1,
        ' 2, 1 on a 650-wide page give 162.5, 325 and 162.5.
        For Each col As ColumnInformation In colColumns
            intWeights += col.WidthWeight
        Next

        'one line per row of the view while the page has room
        Do While Not DataView Is Nothing AndAlso intRow < DataView.Count
            Dim sngHeight As Single = 0
            For Each col As ColumnInformation In colColumns
                ' The row is as tall as its tallest cell once each cell's text wraps to its column
                ' width.
                sngHeight = Math.Max(sngHeight, g.MeasureString(CellText(intRow, col), col.DetailFont, CInt(rcPage.Width * col.WidthWeight / intWeights)).Height)
            Next
            ' A row that does not fit waits for the next page. The first row on a page is always
            ' printed, even when it is taller than the space, so the report never loops on empty
            ' pages.
            If sngTop + sngHeight > sngBottom AndAlso sngTop > rcPage.Top + HeaderHeight * 100 Then Exit Do

            Dim sngLeft As Single = rcPage.Left
            For Each col As ColumnInformation In colColumns
                Dim sngWidth As Single = CSng(rcPage.Width * col.WidthWeight / intWeights)
                Using sf As New StringFormat
                    sf.Alignment = col.Alignment
                    g.DrawString(CellText(intRow, col), col.DetailFont, DetailBrush, New RectangleF(sngLeft, sngTop, sngWidth, sngHeight), sf)
                End Using
                sngLeft += sngWidth
            Next
            sngTop += sngHeight
            intRow += 1
        Loop

        ' The page count ends only when every row of the view has been printed.
        e.HasMorePages = Not DataView Is Nothing AndAlso intRow < DataView.Count
    End Sub

    Private Function CellText(ByVal intIndex As Integer, ByVal col As ColumnInformation) As String
        ' The DataRowView is indexed by column name. A DBNull value prints as an empty cell.
        Dim obj As Object = DataView(intIndex)(col.Field)
        If obj Is Nothing OrElse IsDBNull(obj) Then Return ""
        Return obj.ToString
    End Function
End Class
End Namespace
