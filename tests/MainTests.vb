''' <summary>
''' Tests for the main window and for the program's start and close, each run on the shared window
''' thread through Ui.Run. ShowMain and OpenHomepage clear the default form instance, so the next
''' access builds a new form whose Load reads the registry as it stands. Tests first empty the
''' registry with NewProfile and then seed the values they want. RunProgram starts the real
''' application loop and runs its checks from a timer inside that loop. Apply tests read back what
''' was written with Registry.GetValue and capture message boxes with Messages.
''' </summary>
Public Class MainTests
    ''' <summary>
    ''' Registry keys under the current user that the main window reads on Load and writes on Apply.
    ''' </summary>
    Private Const IE As String = "HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer"
    Private Const Policy As String = "HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main"
    Private Const Settings As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings"

    ''' <summary>A new main window, shown as at start, so that its Load reads the registry.</summary>
    Friend Shared Function ShowMain() As IE9Tweakerv1_0.main
        ' Setting the default instance to Nothing makes the next read of MyProject.Forms.main
        ' build a new form, so Show raises Load afresh.
        MyProject.Forms.main = Nothing
        MyProject.Forms.main.Show()
        Return MyProject.Forms.main
    End Function

    ''' <summary>A new homepage window, opened by the main window's button.</summary>
    Friend Shared Function OpenHomepage() As IE9Tweakerv1_0.homepagecreator
        ' Cleared first so that the button creates a new homepage form; the value returned is
        ' whatever instance the button left in the default slot.
        MyProject.Forms.homepagecreator = Nothing
        ShowMain().btnfavs.PerformClick()
        Return MyProject.Forms.homepagecreator
    End Function

    ''' <summary>Runs the program as it starts; once its window is up, runs whileShown.</summary>
    Private Shared Sub RunProgram(app As MyApplication, whileShown As Action)
        ' A Windows Forms timer ticks only while a message loop runs, so whileShown fires inside
        ' app.Run once the program is up, and the timer stops itself so it fires once. app.Run
        ' returns only after the program's window closes, so whileShown must close it, or Ui.Run
        ' gives up after a minute.
        Using timer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       whileShown()
                                   End Sub
            timer.Start()
            app.Run(New String() {})
        End Using
    End Sub

    ''' <summary>
    ''' The six check boxes that the Load and Apply tests tick and read together.
    ''' </summary>
    Private Shared Function Boxes(form As IE9Tweakerv1_0.main) As CheckBox()
        Return {form.chk1, form.chk2, form.chk3, form.chk5, form.chk6, form.chk7}
    End Function

    <Fact>
    Sub StartShowsMainWithTheStoredSettings()
        Ui.Run(Sub()
                   NewProfile()
                   Registry.SetValue(Settings, "MaxConnectionsPerServer", 7, RegistryValueKind.DWord)
                   Dim isMain As Boolean, max As String = Nothing
                   RunProgram(MyProject.Application, Sub()
                                                         ' Single throws unless exactly one form is open at
                                                         ' start.
                                                         Dim shown As Form = MyProject.Application.OpenForms.Cast(Of Form).Single()
                                                         isMain = shown Is MyProject.Forms.main
                                                         max = MyProject.Forms.main.txtmax.Text
                                                         shown.Close()
                                                     End Sub)
                   Assert.True(isMain)
                   Assert.Equal("7", max)
               End Sub)
    End Sub

    <Fact>
    Sub LoadShowsEachStoredSetting()
        Ui.Run(Sub()
                   NewProfile()
                   ' Each value below is the one that ticks its box or fills its text; No3DBorder
                   ' works the other way round, with 0 ticking its box, and Fullscreen is the
                   ' string yes.
                   Registry.SetValue(Policy, "AlwaysShowMenus", 1, RegistryValueKind.DWord)
                   Registry.SetValue(IE & "\Toolbar\WebBrowser", "ITBar7Position", 1, RegistryValueKind.DWord)
                   Registry.SetValue(IE & "\Safety\PrivacIE", "FilteringMode", 1, RegistryValueKind.DWord)
                   Registry.SetValue(IE & "\Main", "Fullscreen", "yes")
                   Registry.SetValue(IE, "No3DBorder", 0, RegistryValueKind.DWord)
                   Registry.SetValue(IE & "\CommandBar", "SmallIcons", 1, RegistryValueKind.DWord)
                   Registry.SetValue(Settings, "MaxConnectionsPerServer", 6, RegistryValueKind.DWord)
                   Registry.SetValue(IE & "\TabbedBrowsing\NewTabPage", "NumRows", 4, RegistryValueKind.DWord)
                   Dim form = ShowMain()
                   Assert.All(Boxes(form), Sub(box) Assert.True(box.Checked, box.Text))
                   Assert.Equal("6", form.txtmax.Text)
                   Assert.Equal("4", form.txttabs.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ApplyWritesEverySettingAndTheNextStartReadsIt()
        Ui.Run(Sub()
                   NewProfile()
                   ' Runs twice, first ticking and then unticking every box, each time on a new
                   ' main window.
                   For Each state In {True, False}
                       Dim form = ShowMain()
                       For Each box In Boxes(form)
                           box.Checked = state
                       Next
                       form.txtmax.Text = "6"
                       form.txttabs.Text = "3"
                       Assert.Empty(Messages(Sub() form.btnapply.PerformClick()))
                       Dim bit = If(state, 1, 0)
                       Assert.Equal(bit, Registry.GetValue(Policy, "AlwaysShowMenus", Nothing))
                       Assert.Equal(bit, Registry.GetValue(IE & "\Toolbar\WebBrowser", "ITBar7Position", Nothing))
                       Assert.Equal(bit, Registry.GetValue(IE & "\Safety\PrivacIE", "FilteringMode", Nothing))
                       Assert.Equal(If(state, "yes", "no"), Registry.GetValue(IE & "\Main", "Fullscreen", Nothing))
                       ' No3DBorder is written inverted: 0 when the boxes are ticked, 1 when they
                       ' are not.
                       Assert.Equal(1 - bit, Registry.GetValue(IE, "No3DBorder", Nothing))
                       Assert.Equal(bit, Registry.GetValue(IE & "\CommandBar", "SmallIcons", Nothing))
                       Assert.Equal(6, Registry.GetValue(Settings, "MaxConnectionsPerServer", Nothing))
                       ' With txtmax at 6, Apply also writes MaxConnectionsPer1_0Server as 8.
                       Assert.Equal(8, Registry.GetValue(Settings, "MaxConnectionsPer1_0Server", Nothing))
                       Assert.Equal(3, Registry.GetValue(IE & "\TabbedBrowsing\NewTabPage", "NumRows", Nothing))
                       ' Another new window reads the written values back into the same check
                       ' states.
                       Assert.All(Boxes(ShowMain()), Sub(box) Assert.Equal(state, box.Checked))
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Cases: max 1 gives one message and NumRows stays unwritten; rows 9 or 0 give a rows message,
    ''' reset the box to 2 and store 2; an empty max with non-numeric rows gives both messages in
    ''' that order, resets rows to 2 and stores nothing.
    ''' </summary>
    <Theory>
    <InlineData("1", "3", "3", Nothing, "Must choose a value larger than 1 for Max Downloads")>
    <InlineData("4", "9", "2", 2, "No More than 5 rows are allowed on the New Tab Page")>
    <InlineData("4", "0", "2", 2, "You must select at least 1 row for the New Tab Page")>
    <InlineData("", "rows", "2", Nothing, "Must choose a value larger than 1 for Max Downloads|You must select at least 1 row for the New Tab Page")>
    Sub ApplyChecksTheTwoBoxesBeforeSaving(max As String, rows As String, rowsAfter As String, rowsSaved As Object, expected As String)
        Ui.Run(Sub()
                   NewProfile()
                   Dim form = ShowMain()
                   form.txtmax.Text = max
                   form.txttabs.Text = rows
                   ' Expected texts are split on | and compared in order with the message boxes
                   ' that were shown.
                   Assert.Equal(expected.Split("|"c), Messages(Sub() form.btnapply.PerformClick()))
                   Assert.Equal(rowsAfter, form.txttabs.Text)
                   ' rowsSaved is Object so that Nothing can stand for a NumRows value that
                   ' GetValue does not find.
                   Assert.Equal(rowsSaved, Registry.GetValue(IE & "\TabbedBrowsing\NewTabPage", "NumRows", Nothing))
               End Sub)
    End Sub

    <Fact>
    Sub FavoritesButtonShowsTheHomepageWindow()
        Ui.Run(Sub()
                   Assert.True(OpenHomepage().Visible)
               End Sub)
    End Sub

    <Fact>
    Sub CloseEndsTheProgram()
        Ui.Run(Sub()
                   NewProfile()
                   Dim opened As Integer, left As Integer
                   RunProgram(New MyApplication, Sub()
                                                     MyProject.Forms.main.btnfavs.PerformClick()
                                                     ' Main and the homepage window are both open at this
                                                     ' point.
                                                     opened = Application.OpenForms.Count
                                                     MyProject.Forms.main.btnclose.PerformClick()
                                                     left = Application.OpenForms.Count
                                                     MyProject.Forms.main.Close()
                                                 End Sub)
                   Assert.Equal(2, opened)
                   ' The main window's close button leaves no forms open, the homepage window
                   ' included.
                   Assert.Equal(0, left)
               End Sub)
    End Sub
End Class
