' Lists groups from the database in a checkable list and reports each checked group to subscribers
' through an event. On load the form centres itself on the primary screen and fills the list from
' the first table that GetGroups returns, wrapping each row's ID and Name in a group object. When
' Choose is clicked it raises sendGroup once per checked item, in list order, then hides the form.
Namespace EMP
Public Class frmGroups
#Region "Public events"
    Public Delegate Sub getGroup(ByVal groupNum As Integer, ByVal groupName As String)
    Public Event sendGroup As getGroup
#End Region

#Region "Private Variables"
    Private strSQL As String = ""
    Private ds As DataSet
    Private clsDB As New Database
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)

        ds = clsDB.GetGroups()
        ' If GetGroups returns Nothing the list stays empty, so a later Choose click raises no
        ' events.
        If ds Is Nothing Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim NewGroup As New group
            NewGroup.intID = dr.Item("ID")
            NewGroup.strName = dr.Item("Name")
            lstGroups.Items.Add(NewGroup, False)
        Next

    End Sub

    Private Sub btnChoose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        Dim intCount As Integer = 0

        Dim item As Object
        Dim hScript As group

        For intCount = 0 To lstGroups.Items.Count - 1
            If lstGroups.GetItemChecked(intCount) = True Then
                item = lstGroups.Items(intCount)
                ' This conversion relies on every list item having been added as a group instance
                ' in the Load handler.
                hScript = item
                RaiseEvent sendGroup(hScript.intID, hScript.strName)
            End If
        Next
        ' Hiding rather than closing keeps the form and its checked items in place for reuse.
        Me.Hide()
    End Sub

#Region "Group Class"
    Private Class group
        Private id As Integer
        Private name As String
        Property intID() As Integer
            Set(ByVal value As Integer)
                id = value
            End Set
            Get
                Return id
            End Get
        End Property
        Property strName() As String
            Set(ByVal value As String)
                name = value
            End Set
            Get
                Return name
            End Get
        End Property
        ''' <summary>
        ''' The checked list shows each entry by this text, so the group name is what the user sees.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class
#End Region
End Class
End Namespace
