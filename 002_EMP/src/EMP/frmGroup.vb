Namespace EMP
Public Class frmGroup
#Region "Variables"
    ''' <summary>
    ''' -1 means no group was set; loadTextBox then leaves the box as it is.
    ''' </summary>
    Private groupNum As Integer = -1
    Public Delegate Sub finished()
    Event done As finished
    Private clsDB As New Database
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Properties"
    Property groupID() As Integer
        Set(ByVal value As Integer)
            groupNum = value
        End Set
        Get
            Return groupNum
        End Get
    End Property
#End Region

#Region "Buttons"
    ''' <summary>
    ''' The form is only hidden, not closed, so the caller can show it again. Esc also runs this
    ''' handler through CancelButton.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
        RaiseEvent done()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveGroup()
    End Sub
#End Region

#Region "Functions / Subs"
    Private Sub SaveGroup()
        If txtGroup.Text = "" Then
            MsgBox("Please enter a group name.")
        Else
            Dim strResult(,) As String = Nothing

            Dim groupErr As String = ""

            ' An existing name is refused and the box is cleared so another name can be typed.
            If clsDB.blnGroupExists(txtGroup.Text) = True Then
                MessageBox.Show("Duplicate group names not allowed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtGroup.Text = ""
            Else
                clsDB.SaveGroup(groupNum, txtGroup.Text)
                RaiseEvent done()
                Me.Hide()
            End If
        End If
    End Sub

    Public Sub loadTextBox()
        If groupID = -1 Then
            Exit Sub
        End If
        txtGroup.Text = clsDB.GetGroupByID(groupID)
    End Sub
#End Region


    Private Sub frmGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen's working area. For example, a height of 1040 and
        ' a form height of 200 give Top 420.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub

    Private Sub txtGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroup.KeyDown
        ' Enter saves the same way as the Save button.
        If e.KeyCode = Keys.Enter Then
            SaveGroup()
        End If
    End Sub

    Private Sub txtGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.TextChanged

    End Sub
End Class
End Namespace
