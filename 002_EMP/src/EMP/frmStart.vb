' Start panel that walks the user through setup steps on frmMain. Each numbered button selects a
' ribbon tab on frmMain, clears every highlight with StopPulsing, pulses the buttons for that
' step, and shows a tutorial text chosen by the button's Tag. StopPulsing must run before each new
' Pulse so that only one step is highlighted at a time. Closing the panel also clears the
' highlights.
Namespace EMP
Public Class frmStart
    Dim dblO As Double = 0.0#
    Dim intTime As Integer
    Dim intOp As Double = 1.0#
    ''' <summary>
    ''' MultipleSMTP decides whether the wizard button or the SMTP settings button is the mail setup
    ''' step, both when pulsing and when stopping.
    ''' </summary>
    Dim clsVersionInfo As New VersionInfo

    Private Sub frmStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RichTextBox1 = Nothing
        ' Stops all highlights so frmMain is not left pulsing after this panel closes.
        StopPulsing()
    End Sub
    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Stops each button that any handler here can pulse, and calls Refresh after each StopPulse so
    ''' the button is redrawn at once.
    ''' </summary>
    Private Sub StopPulsing()
        If clsVersionInfo.MultipleSMTP = False Then
            frmMain.btnWizard.StopPulse()
            frmMain.btnWizard.Refresh()
        Else
            frmMain.btnSMTPSettings.StopPulse()
            frmMain.btnSMTPSettings.Refresh()
        End If
        frmMain.btnNewMail.StopPulse()
        frmMain.btnNewMail.Refresh()
        frmMain.btnImport.StopPulse()
        frmMain.btnImport.Refresh()
        frmMain.btnNewContact.StopPulse()
        frmMain.btnNewContact.Refresh()
        frmMain.btnNewGroup.StopPulse()
        frmMain.btnNewGroup.Refresh()
        frmMain.btnNewCamp.StopPulse()
        frmMain.btnNewCamp.Refresh()
        frmMain.btnRunCamp.StopPulse()
        frmMain.btnRunCamp.Refresh()
        frmMain.btnSubscribeForm.StopPulse()
        frmMain.btnSubscribeForm.Refresh()
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Selects the ribbon tab that holds the button pulsed below.
        frmMain.rbnMail.Select()
        StopPulsing()
        If clsVersionInfo.MultipleSMTP = False Then
            frmMain.btnWizard.Pulse()
        Else
            frmMain.btnSMTPSettings.Pulse()
        End If
        settext(ButtonX1.Tag)
    End Sub
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        frmMain.rbnContacts.Select()
        StopPulsing()
        ' The contacts step highlights four buttons together.
        frmMain.btnImport.Pulse()
        frmMain.btnNewContact.Pulse()
        frmMain.btnNewGroup.Pulse()
        frmMain.btnSubscribeForm.Pulse()
        settext(ButtonX2.Tag)
    End Sub
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        frmMain.rbnMail.Select()
        StopPulsing()
        frmMain.btnNewMail.Pulse()
        settext(ButtonX3.Tag)
    End Sub
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        frmMain.rbnCampaign.Select()
        StopPulsing()
        frmMain.btnNewCamp.Pulse()
        settext(ButtonX4.Tag)
    End Sub
    Private Sub ButtonX5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        frmMain.rbnCampaign.Select()
        StopPulsing()
        frmMain.btnRunCamp.Pulse()
        settext(ButtonX5.Tag)
    End Sub
    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newWeb As New frmWeb
        newWeb.URL = "http://www.mailtool.example/videos"
        newWeb.Show()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Loads tutorial\&lt;Tag&gt;.rtf from a path relative to the working directory, so a Tag of
    ''' "mail" loads tutorial\mail.rtf.
    ''' </summary>
    Private Sub settext(ByVal strTag As String)
        lblWelcome.Visible = False
        RichTextBox1.Visible = True
        RichTextBox1.Clear()
        Try
            RichTextBox1.LoadFile("tutorial\" & strTag & ".rtf")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
End Class
End Namespace
