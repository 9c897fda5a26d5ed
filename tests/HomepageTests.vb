''' <summary>
''' Tests for the homepage window, each run on the shared window thread through Ui.Run. Each test
''' opens a fresh window through the main window's button with MainTests.OpenHomepage and types into
''' the numbered slots with Fill. It then checks which boxes the window enables, what its message
''' boxes say, the page file it writes and the registry's start page. Tests that create a page first
''' empty the registry with NewProfile and point their slots at local Site servers, so every address
''' in the page is on this machine.
''' </summary>
Public Class HomepageTests
    ''' <summary>
    ''' Fixed path the program writes the page to; tests read the page back and compare the start
    ''' page with this path.
    ''' </summary>
    Private Const Page As String = "C:\Windows\IE9Homepage\IE9Homepage.htm"
    Private Const IEMain As String = "HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with the current directory in
    ''' a new empty temporary folder, and files written by relative path land there.
    ''' </summary>
    Sub New()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
    End Sub

    ''' <summary>
    ''' Finds a control by its Name among the form's direct children only; a wrong name gives
    ''' Nothing, and the caller's .Text then throws.
    ''' </summary>
    Private Shared Function Box(window As Form, name As String) As TextBox
        Return CType(window.Controls(name), TextBox)
    End Function

    ''' <summary>Types a name and an address into each slot from the first on.</summary>
    Private Shared Sub Fill(window As Form, ParamArray slots As String())
        ' Arguments come as name, address pairs: i = 0, 2, 4 map through i \ 2 + 1 to slots 1, 2,
        ' 3, with the name going to txtNb and the address to txtN.
        For i = 0 To slots.Length - 1 Step 2
            Box(window, "txt" & (i \ 2 + 1) & "b").Text = slots(i)
            Box(window, "txt" & (i \ 2 + 1)).Text = slots(i + 1)
        Next
    End Sub

    ''' <summary>The slot's name box is empty; its address and every later box are empty and off.</summary>
    Private Shared Sub AssertEmptyFrom(window As Form, slot As Integer)
        ' The slot's name box is checked only for text, not for Enabled: in both callers it is
        ' slot 1 or follows a filled slot, so it stays open.
        Assert.Equal("", Box(window, "txt" & slot & "b").Text)
        ' There are 12 slots: slot 2 gives txt2, then Range(3, 10), that is txt3, txt3b through
        ' txt12, txt12b; slot 12 gives just txt12.
        For Each name In {"txt" & slot}.Concat(Enumerable.Range(slot + 1, 12 - slot).SelectMany(Function(i) {"txt" & i, "txt" & i & "b"}))
            Assert.Equal("", Box(window, name).Text)
            Assert.False(Box(window, name).Enabled, name)
        Next
    End Sub

    <Fact>
    Sub SlotsOpenInOrderAndEmptyingANameClosesTheRest()
        Ui.Run(Sub()
                   Dim window = MainTests.OpenHomepage()
                   ' Boxes open one after another: a slot's address opens once its name is typed,
                   ' and the next slot's name opens once that address is filled.
                   Assert.False(window.txt1.Enabled)
                   window.txt1b.Text = "One"
                   Assert.True(window.txt1.Enabled)
                   Assert.False(window.txt2b.Enabled)
                   window.txt1.Text = "http://one"
                   Assert.True(window.txt2b.Enabled)
                   Fill(window, "One", "http://one", "Two", "http://two", "Three", "http://three")
                   Assert.True(window.txt4b.Enabled)
                   ' Emptying a later name clears and closes that slot's address and every later
                   ' box, while slot 1 keeps its text and stays open.
                   window.txt2b.Text = ""
                   Assert.Equal("http://one", window.txt1.Text)
                   Assert.True(window.txt1.Enabled)
                   AssertEmptyFrom(window, 2)
               End Sub)
    End Sub

    <Fact>
    Sub CreateWritesThePageAndSetsItAsStartPageOnANewProfile()
        ' Only withIcon answers /favicon.ico; the assertions below expect its slot to get a
        ' favicon image and the other slots the shared underlay.
        Using withIcon As New Site(True), withoutIcon As New Site(False)
            Ui.Run(Sub()
                       NewProfile()
                       Dim window = MainTests.OpenHomepage()
                       window.txttitle.Text = "My Places"
                       ' Seven slots: Icon on withIcon, then Site2 to Site7 at withoutIcon's /2 to
                       ' /7.
                       Dim slots As New List(Of String) From {"Icon", withIcon.Address}
                       For i = 2 To 7
                           slots.AddRange({"Site" & i, withoutIcon.Address & "/" & i})
                       Next
                       Fill(window, slots.ToArray())
                       window.chkchange.Checked = True
                       Assert.Empty(Messages(Sub() window.btncreate.PerformClick()))
                       Dim html = File.ReadAllText(Page)
                       Assert.Contains("<h1><font face=""Tahoma"">My Places</font></h1>", html)
                       Assert.Contains("<td><a href=""" & withIcon.Address & """>", html)
                       Assert.Contains("<img src=" & withIcon.Address & "/favicon.ico style=", html)
                       ' Six slots have no icon, so six underlay images; the Icon slot's cell has
                       ' the favicon image instead.
                       Assert.Equal(6, Regex.Matches(html, "<img src=""iconunderlay.png""").Count)
                       ' Site6's cell ends a row and Site7's link starts the next, so a row holds
                       ' six cells here.
                       Assert.Contains("<p align=""center"">Site6</p></div></div></td>" & Environment.NewLine & "</tr><tr><td><a href=""" & withoutIcon.Address & "/7"">", html)
                       For Each name In {"iconunderlay.png", "logounderlay.png", "underlay.png"}
                           Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, File.ReadAllBytes("C:\Windows\IE9Homepage\" & name).Take(4))
                       Next
                       ' With chkchange ticked, the start page becomes the page path.
                       Assert.Equal(Page, Registry.GetValue(IEMain, "Start Page", Nothing))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub CreateUncheckedKeepsTheStartPageAndNamesAnAddressWithoutHttp()
        Using withIcon As New Site(True)
            Ui.Run(Sub()
                       NewProfile()
                       Registry.SetValue(IEMain, "Start Page", "about:blank")
                       Dim window = MainTests.OpenHomepage()
                       Fill(window, "Icon", withIcon.Address, "Bare", "www.bare.test")
                       window.chkchange.Checked = False
                       Assert.Equal({"Make sure Bare address begins with http://"}, Messages(Sub() window.btncreate.PerformClick()))
                       Assert.Contains("<p align=""center"">Icon</p>", File.ReadAllText(Page))
                       Assert.Equal("about:blank", Registry.GetValue(IEMain, "Start Page", Nothing))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub ClearAllEmptiesEverySlot()
        Ui.Run(Sub()
                   Dim window = MainTests.OpenHomepage()
                   Fill(window, "One", "http://one", "Two", "http://two")
                   window.btnclear.PerformClick()
                   Assert.True(window.txt1b.Enabled)
                   AssertEmptyFrom(window, 1)
               End Sub)
    End Sub

    <Fact>
    Sub CloseHidesTheWindowAndKeepsWhatWasTyped()
        Ui.Run(Sub()
                   Dim window = MainTests.OpenHomepage()
                   window.txttitle.Text = "Kept"
                   Fill(window, "One", "http://one")
                   window.btnclose.PerformClick()
                   Assert.False(window.Visible)
                   ' Close only hides the form: the favourites button shows the same default
                   ' instance again, with what was typed.
                   MyProject.Forms.main.btnfavs.PerformClick()
                   Assert.Same(window, MyProject.Forms.homepagecreator)
                   Assert.True(window.Visible)
                   Assert.Equal("Kept", window.txttitle.Text)
                   Assert.Equal("http://one", window.txt1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub HelpNamesThePagePath()
        Ui.Run(Sub()
                   Dim window = MainTests.OpenHomepage()
                   ' Label has no PerformClick, so its protected OnClick is invoked by reflection
                   ' to raise Click.
                   Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim shown = Messages(Sub() click.Invoke(window.lblhelp, {EventArgs.Empty}))
                   Assert.Contains(Page, shown.Single())
               End Sub)
    End Sub
End Class
