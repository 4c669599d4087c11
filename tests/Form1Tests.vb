' Runs with MONO_BROWSER_ENGINE=webkit, so the page loads come from the engine stand-in in stubs/.
Public Class Form1Tests
    Private Const StartPage As String = "http://www.shadowgate.example/occultboards.asp"
    Private Const HomePage As String = "http://www.shadowgate.example/occult/"

    ' Runs the action, then pumps messages until the page completes; Nothing when none does.
    Private Shared Function Loaded(ByVal form As Form1, ByVal action As Action, Optional ByVal seconds As Double = 5) As String
        Dim url As String = Nothing
        ' The lambda copies each completed page's URL into the local url, which the loop below
        ' polls.
        Dim done As WebBrowserDocumentCompletedEventHandler = Sub(s, e) url = e.Url.ToString()
        ' Attaching before the action runs means a load that completes during the action itself is
        ' still caught.
        AddHandler form.WebBrowser1.DocumentCompleted, done
        action()
        Dim until As Date = Now.AddSeconds(seconds)
        While url Is Nothing AndAlso Now < until
            ' Pumping messages lets the browser raise its events on this thread; without it the
            ' handler never runs and every call times out.
            Application.DoEvents()
        End While
        ' Detaching keeps this handler from writing into a finished call's local during later
        ' waits.
        RemoveHandler form.WebBrowser1.DocumentCompleted, done
        Return url
    End Function

    Private Shared Function Started() As Form1
        ' Showing the default form instance starts the first load, and each test needs it to
        ' finish on StartPage.
        Dim form As Form1 = Global.OccultBrowser.My.MyProject.Forms.Form1
        Assert.Equal(StartPage, Loaded(form, AddressOf form.Show))
        Return form
    End Function

    <Fact>
    Public Sub PageFollowsTheWindow()
        Using form As Form1 = Global.OccultBrowser.My.MyProject.Forms.Form1
            form.WindowState = FormWindowState.Normal
            form.Size = New Size(1000, 700)
            ' A 1000 by 700 window should leave the browser 10 pixels narrower and 115 shorter.
            Assert.Equal(New Size(990, 585), form.WebBrowser1.Size)
        End Using
    End Sub

    <Fact>
    Public Sub StartLoadsTheStartPage()
        Using form As Form1 = Started()
        End Using
    End Sub

    <Fact>
    Public Sub HomeLoadsTheHomePage()
        Using form As Form1 = Started()
            Assert.Equal(HomePage, Loaded(form, AddressOf form.Button3.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub BackReturnsToThePreviousPage()
        Using form As Form1 = Started()
            ' With no earlier entry, Back loads nothing, so the short wait ends with Nothing.
            Assert.Null(Loaded(form, AddressOf form.Button1.PerformClick, 0.5))
            ' The result is ignored; this step only adds a second history entry.
            Loaded(form, AddressOf form.Button3.PerformClick)
            Assert.Equal(StartPage, Loaded(form, AddressOf form.Button1.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub ForwardGoesToTheNextPage()
        Using form As Form1 = Started()
            Loaded(form, AddressOf form.Button3.PerformClick)
            ' Going back leaves HomePage as the single forward entry, so the second Forward finds
            ' nothing to load.
            Loaded(form, AddressOf form.Button1.PerformClick)
            Assert.Equal(HomePage, Loaded(form, AddressOf form.Button2.PerformClick))
            Assert.Null(Loaded(form, AddressOf form.Button2.PerformClick, 0.5))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheCurrentPageWithoutANewEntry()
        Using form As Form1 = Started()
            Loaded(form, AddressOf form.Button3.PerformClick)
            Assert.Equal(HomePage, Loaded(form, AddressOf form.Button4.PerformClick))
            ' Back still reaching StartPage shows the refresh added no history entry.
            Assert.Equal(StartPage, Loaded(form, AddressOf form.Button1.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub StopCancelsTheLoad()
        Using form As Form1 = Started()
            ' Stop is clicked before any messages are pumped, so the Home load never completes.
            Assert.Null(Loaded(form, Sub()
                                         form.Button3.PerformClick()
                                         form.Button5.PerformClick()
                                     End Sub, 0.5))
        End Using
    End Sub
End Class
