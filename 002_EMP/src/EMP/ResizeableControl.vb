Namespace EMP
''' <summary>
''' Lets the user resize a docked panel by dragging its free edge: the right edge of a panel docked
''' left, the top edge of one docked bottom, and so on (right and bottom edges when not docked).
''' </summary>
Public Class ResizeableControl
    Private WithEvents ctl As Control
    Private Const intGrip As Integer = 5
    Private blnDragging As Boolean = False
    Private ptStart As Point
    Private szStart As Size

    Public Sub New(ByVal c As Control)
        ctl = c
    End Sub

    ''' <summary>
    ''' The cursor a mouse position gets: a sizing arrow on the free edge, otherwise nothing.
    ''' </summary>
    Private Function EdgeCursor(ByVal p As Point) As Cursor
        Select Case ctl.Dock
            Case DockStyle.Left
                If p.X >= ctl.Width - intGrip Then Return Cursors.SizeWE
            Case DockStyle.Right
                If p.X <= intGrip Then Return Cursors.SizeWE
            Case DockStyle.Top
                If p.Y >= ctl.Height - intGrip Then Return Cursors.SizeNS
            Case DockStyle.Bottom
                If p.Y <= intGrip Then Return Cursors.SizeNS
            Case DockStyle.None
                If p.X >= ctl.Width - intGrip Then Return Cursors.SizeWE
                If p.Y >= ctl.Height - intGrip Then Return Cursors.SizeNS
        End Select
        Return Nothing
    End Function

    Private Sub ctl_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ctl.MouseDown
        If e.Button = MouseButtons.Left AndAlso EdgeCursor(e.Location) IsNot Nothing Then
            blnDragging = True
            ptStart = Control.MousePosition
            szStart = ctl.Size
            ctl.Capture = True
        End If
    End Sub

    Private Sub ctl_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ctl.MouseMove
        If Not blnDragging Then
            Dim c As Cursor = EdgeCursor(e.Location)
            ctl.Cursor = If(c Is Nothing, Cursors.Default, c)
            Exit Sub
        End If
        ' Moved distance on screen; a panel docked right or bottom grows when its edge moves
        ' left or up.
        Dim dx As Integer = Control.MousePosition.X - ptStart.X
        Dim dy As Integer = Control.MousePosition.Y - ptStart.Y
        Select Case ctl.Dock
            Case DockStyle.Left
                ctl.Width = Math.Max(intGrip * 2, szStart.Width + dx)
            Case DockStyle.Right
                ctl.Width = Math.Max(intGrip * 2, szStart.Width - dx)
            Case DockStyle.Top
                ctl.Height = Math.Max(intGrip * 2, szStart.Height + dy)
            Case DockStyle.Bottom
                ctl.Height = Math.Max(intGrip * 2, szStart.Height - dy)
            Case Else
                If ctl.Cursor Is Cursors.SizeWE Then
                    ctl.Width = Math.Max(intGrip * 2, szStart.Width + dx)
                Else
                    ctl.Height = Math.Max(intGrip * 2, szStart.Height + dy)
                End If
        End Select
    End Sub

    Private Sub ctl_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ctl.MouseUp
        blnDragging = False
        ctl.Capture = False
    End Sub
End Class
End Namespace
