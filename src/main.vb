Public Class main

    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        menuexists()
    End Sub

    Private Sub btnfavs_Click(sender As Object, e As EventArgs) Handles btnfavs.Click
        homepagecreator.Show()
    End Sub

    Private Sub btnapply_Click(sender As Object, e As EventArgs) Handles btnapply.Click
        ' Val reads the number the text holds, so an empty or non-numeric entry counts as 0.
        If Val(txtmax.Text) < 2 Then
            MsgBox("Must choose a value larger than 1 for Max Downloads")
        End If
        ' Rows must be 1 to 5; a value outside that range resets the box to 2, its designer
        ' default.
        If Val(txttabs.Text) > 5 Then
            txttabs.Text = "2"
            MsgBox("No More than 5 rows are allowed on the New Tab Page")
        ElseIf Val(txttabs.Text) < 1 Then
            txttabs.Text = "2"
            MsgBox("You must select at least 1 row for the New Tab Page")
        End If
        ' Saved after the checks, so a reset row count is what gets written; a Max Downloads
        ' value below 2 saves nothing.
        If Val(txtmax.Text) >= 2 Then setthevalue()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        ' This ends the whole application, closing any other open forms too.
        Application.Exit()
    End Sub

    Private Sub piclogo_Click(sender As Object, e As EventArgs) Handles piclogo.Click
        Process.Start("http://www.tweaktools.example/")
    End Sub

    Private Sub picdonate_Click(sender As Object, e As EventArgs) Handles picdonate.Click
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donor.contact@mail.example&item_name=Image//www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donor.contact@mail.example&item_name=TweakIE9 Beta Donation Page    Thank You for your Contribution&&no_shipping=0&no_note=0&currency_code=USD&lc=US&bn=PP%2dDonationsBF&charset=UTF%2d8")
    End Sub
End Class
