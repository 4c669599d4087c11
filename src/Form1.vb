' Opens a fixed page on load, routes five buttons to back, forward, a second fixed page, refresh
' and stop on one WebBrowser control, and keeps that control sized to the form.
Option Explicit On
Option Strict On

Public Class Form1


    Private Sub Form1_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        WebBrowser1.Navigate("http://www.shadowgate.example/occultboards.asp")

    End Sub

    Private Sub Button1_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button1.Click
        ' GoBack returns False when there is no earlier page; the result is ignored, so the click
        ' then has no effect.
        WebBrowser1.GoBack()

    End Sub

    Private Sub Button2_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button2.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub Button3_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button3.Click
        WebBrowser1.Navigate("http://www.shadowgate.example/occult/")
    End Sub

    Private Sub Button4_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button4.Click
        WebBrowser1.Refresh()

    End Sub

    Private Sub Button5_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button5.Click
        WebBrowser1.Stop()

    End Sub

    Private Sub Form1_Resize( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Resize

        ' Sizes follow the form's outer size minus fixed margins; an 800x600 form gives a 790x485
        ' browser.
        WebBrowser1.Width = Width - 10
        WebBrowser1.Height = Height - 115


    End Sub
End Class
