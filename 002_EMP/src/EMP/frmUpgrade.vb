' Shows a small notice window that either slides up into the bottom-right corner of the primary
' screen (Popup) or appears centred (the dialog modes). In every mode except DialogNoFade, Timer1
' fades it in. DisplayMode and URL must be set before the form is shown, because the Shown handler
' reads the mode. The button or GoDirectlyToURL then opens URL through the shell and hides the
' form if the start works. SetGUIForUURLOnly shrinks the form to a single status message for that
' direct path.
Namespace EMP
Friend Class frmUpgrade
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Enum StartMode
        Popup = 0
        Dialog = 1
        DialogNoFade = -1
    End Enum
    Dim dblO As Double = 0
    Private dblTop As Double = 0
    Private dblStartTop As Double = 0
    Private strURL As String
    ''' <summary>
    ''' Stored as Integer and compared against StartMode values, so Popup is the literal 0 used in
    ''' Timer1_Tick.
    ''' </summary>
    Private intMOde As Integer = StartMode.Popup
    Public Sub SetGUIForUURLOnly()
        Me.ButtonX1.Hide()
        Me.btnSite.Hide()
        Me.Height = 100
        lblText.Text = "Opening web browser. Please wait ..."
        Application.DoEvents()
    End Sub
    Public Sub GoDirectlyToURL()
        Dim psiSub As New ProcessStartInfo
        Try
            ' With shell execution, a URL opens in the system's default handler instead of being
            ' run as an executable.
            psiSub.UseShellExecute = True
            psiSub.FileName = strURL
            Process.Start(psiSub)
        Catch ex As Exception
            lblText.Text = "Could not open web browser. Please open your web browser and go to http://www.vendor-site.example/support.htm."
            Exit Sub
        End Try
        ' The form hides only when the browser started; on failure it stays open to show the message.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs on Shown despite its name. In Popup mode the form is placed at the right edge with its
    ''' top at the bottom of the working area, just out of view, and dblTop is the resting position.
    ''' </summary>
    Private Sub frmUpgrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If intMOde = StartMode.Popup Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            dblTop = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
            dblStartTop = Screen.PrimaryScreen.WorkingArea.Height
            Me.Top = dblStartTop
        Else
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2
        End If

        If intMOde = StartMode.DialogNoFade Then
            Timer1.Enabled = False
        Else
            Timer1.Enabled = True
        End If

    End Sub
    Public Property DisplayMode() As Integer
        Get
            DisplayMode = intMOde
        End Get
        Set(ByVal Value As Integer)
            intMOde = Value
        End Set
    End Property
    Public Property URL() As String
        Get
            URL = strURL
        End Get
        Set(ByVal Value As String)
            strURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Each tick raises opacity by 0.05, so a full fade takes about 20 ticks. In Popup mode the
    ''' form also rises 20 pixels per tick until it passes dblTop.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If dblO < 1 Then
            dblO += 0.05
            Me.Opacity = dblO
        End If
        If intMOde = 0 Then
            If dblStartTop > dblTop Then
                dblStartTop -= 20
                Me.Top = dblStartTop
            End If
        End If

        ' In dialog modes dblTop stays 0, so only the opacity decides when the timer stops.
        If Me.Opacity >= 1 And Me.Top >= dblTop Then
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub btnSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSite.Click
        lblText.Text = "Opening web browser. Please wait ..."
        ' DoEvents repaints the label before Process.Start, which may take a moment.
        Application.DoEvents()
        Dim psiSub As New ProcessStartInfo
        Try
            psiSub.UseShellExecute = True
            psiSub.FileName = strURL
            Process.Start(psiSub)
        Catch ex As Exception
            lblText.Text = "Could not open web browser. Please open your web browser and go to http://www.vendor-site.example/support.htm."
            Exit Sub
        End Try
        Me.Hide()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Me.Hide()
    End Sub

    Private Sub frmUpgrade_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
