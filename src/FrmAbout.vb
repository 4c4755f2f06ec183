Public Class FrmAbout

    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        Try
            Dim browser As New WebBrowser
            Dim strUrl As String = "http://www.synolix.example"
            browser.Navigate(strUrl)
            ' Opens the URL in the default browser; a failure falls to the Catch below.
            ' Mono's Process.Start of an address never reaches xdg-open, so on Unix xdg-open is named.
            If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", strUrl) Else System.Diagnostics.Process.Start(strUrl)
        Catch ex As Exception
            MsgBox("Unable to proceed to this web address, you may not have a default web browser designated.")
        End Try
    End Sub

    Private Sub FrmAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Me.Visible = False
    End Sub

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs once per form instance, so this label keeps the value from the first showing
        ' even after the form is hidden and shown again.
        lblCreated.Text = pStrBuildDateTime
    End Sub

    ''' <summary>
    ''' A form's MouseDown fires only over bare form area, so each label needs its own handler below
    ''' to dismiss the dialog too.
    ''' </summary>
    Private Sub FrmAbout_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblSynolix_MouseDown(sender As Object, e As MouseEventArgs) Handles lblSynolix.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblCreated_MouseDown(sender As Object, e As MouseEventArgs) Handles lblCreated.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblLastBuildDate_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLastBuildDate.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblMinebex_MouseDown(sender As Object, e As MouseEventArgs) Handles lblMinebex.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblVersion30_MouseDown(sender As Object, e As MouseEventArgs) Handles lblVersion30.MouseDown
        Me.Visible = False
    End Sub

    Private Sub lblwwwSynolixcom_MouseDown(sender As Object, e As MouseEventArgs) Handles lblwwwSynolixcom.MouseDown
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Click, unlike MouseDown, hides the dialog only once the button is released over the label.
    ''' </summary>
    Private Sub lblCopyright_Click(sender As Object, e As EventArgs) Handles lblCopyright.Click
        Me.Visible = False
    End Sub
End Class
