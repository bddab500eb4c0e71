' A dialog that lists groups from the database in a combo box and, on Save, raises doMove with the
' chosen group's ID before hiding itself. getGroups must be called to fill the list, and the
' caller handles doMove to perform the move. Cancel only hides the form.
Option Strict On
Option Explicit On

Imports DevComponents.DotNetBar

Namespace EMP
Public Class frmMove

    Private clsDB As New Database
    Public Delegate Sub moveThem(ByVal groupNum As Integer)
    Public Event doMove As moveThem

    ''' <summary>
    ''' Pairs a group ID with its name. ToString returns the name, so the combo box shows names
    ''' while the ID stays with each item.
    ''' </summary>
    Private Class groupItem
        Private grpNum As Integer
        Private grpName As String

        Public Property groupName() As String
            Get
                Return grpName
            End Get
            Set(ByVal Value As String)
                grpName = Value
            End Set
        End Property

        Public Property groupNum() As Integer
            Get
                Return grpNum
            End Get
            Set(ByVal Value As Integer)
                grpNum = Value
            End Set
        End Property

        Public Sub New(ByVal newGroupNum As Integer, ByVal newGroupName As String)

            grpNum = newGroupNum
            grpName = newGroupName
        End Sub

        Public Overrides Function ToString() As String
            Return grpName
        End Function

    End Class

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Hide()
    End Sub

    Public Sub getGroups()
        Dim ds As DataSet
        Dim dr As DataRow
        Dim blnGroups As Boolean = False

        cboGroups.Items.Clear()

        Try
            ds = clsDB.GetGroups

            For Each dr In ds.Tables(0).Rows
                cboGroups.Items.Add(New groupItem(CInt(dr("ID")), CStr(dr("Name"))))
            Next
            ' Selects the first group. With no groups, Items(0) throws, and the catch shows the
            ' exception text.
            cboGroups.SelectedItem = cboGroups.Items.Item(0)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim g As groupItem
        g = CType(cboGroups.SelectedItem, groupItem)
        ' Nothing is raised when no group is selected, and the dialog then stays open.
        If g Is Nothing Then Exit Sub

        RaiseEvent doMove(g.groupNum)
        Me.Hide()
    End Sub

    Private Sub frmMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres the form on the primary screen's working area. For example, a working height of
        ' 1040 and a form height of 300 give Top = 520 - 150 = 370.
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2))
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2))
    End Sub
End Class
End Namespace
