' Activates a licence key through a SOAP registration service. On load it shows the stored key
' and, if the product is already activated, turns the dialog into a read-only status view. The OK
' handler sends the typed key, part of the stored registration number and the Windows user name to
' the service, then either shows an error and restores the input controls or closes with OK. The
' buy button opens a purchase link, using a fixed fallback when none is returned.
Imports MailCenter.ZENRORIORegService
Public Class LicenceKeyDialog
    Dim mckey As New MailCenterRegServiceSoapClient()
    Dim usrname As String
    Dim mcr As New zenroRioReg

    Private Sub LicenceKeyDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Check existing Activations
        TextBox1.Text = mcr.KeyNum
        ' Captured here so the OK handler can send it to the service.
        usrname = My.User.Name
        If (MailCenterSettings.CSMS_RegInfo.zenrorioActivate()) Then
            'License is Activated
            OK_Button.Enabled = False
            Cancel_Button.Text = "Close"
            Label1.Text = "Activated"
            Label3.Text = "Software Registeration #" + mcr.RegNum
            BUYNOW.Visible = False
        End If
        ' WorkingArea excludes the taskbar, so the form's top-left corner lands 328 by 179 pixels
        ' in from the bottom-right of the usable screen.
        Dim adj_right As Integer = My.Computer.Screen.WorkingArea.Width - 328
        Dim adj_down As Integer = My.Computer.Screen.WorkingArea.Height - 179
        Me.Location = New System.Drawing.Point(adj_right, adj_down)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ProgressBar1.Visible = True
        Label1.Text = "Activating software please wait!"
        TextBox1.Visible = False
        Label3.Visible = False
        Dim invnum As String = mcr.RegNum
        ' Needs at least one dash in RegNum, or invar(1) fails; for "A-B-C" the service receives
        ' "B".
        Dim invar() As String = invnum.Split("-"c)
        Dim iret As String = mckey.GetRegNumber(TextBox1.Text, invar(1), usrname)

        ' A reply containing any space is treated as an error message; a reply without one is
        ' taken as the new registration number.
        If (iret.Contains(" ")) Then
            'Return STRING has Error 
            Dim arrmsg() As String = iret.Split(" "c)
            ' For "invalid" the first two words are shown, so "invalid key entered" becomes
            ' "invalid key"; any other unmatched first word is shown alone.
            Select Case arrmsg(0)
                Case "invalid"
                    arrmsg(0) = arrmsg(0) + " " + arrmsg(1)
                Case "server"
                    arrmsg(0) = "Server Error Try again later"
                Case "already"
                    arrmsg(0) = "Trial Version already registered"
            End Select
            MsgBox(arrmsg(0), vbOKOnly, "ZENMEZO MailCenter Activation")
            ' Restores the controls hidden above so the user can retry.
            ProgressBar1.Visible = False
            Label1.Text = "Enter Software Licence Key"
            Label3.Visible = True
            TextBox1.Visible = True
        Else
            'Return STRING is the REGNUMBER -> SAVE to settings

            Dim lkey As New zenroRioReg
            lkey.KeyNum = TextBox1.Text
            lkey.RegNum = iret
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BUYNOW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUYNOW.Click
        Dim tkObj As New TrackAffiliate()
        Dim buylink As String = tkObj.regGetBuyURL("Dralaria Enterprise", "ZENMEZO Mail Center Email Marketing", "0")
        ' Falls back to a fixed link when the tracker returns Nothing.
        If buylink Is Nothing Then
            buylink = "https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_ITEM_ID"

        End If
        Process.Start(buylink)
    End Sub
End Class
