' Mirrors eight per-user registry values into controls on the main form and writes them back.
' menuexists reads each value and sets the two text boxes and six check boxes, filling in defaults
' where a value is absent. setthevalue takes the current control states and stores each one under
' the same key and value name. Both routines read and write the controls of the shared main form
' instance, and menuexists must run before the form is shown so it reflects the registry. Each
' function has no declared type, so it returns Object, which is always Nothing here.
Imports Microsoft.Win32
Module menuchecks
    ''' <summary>
    ''' Only values equal to the exact states setthevalue writes change a check box; any other
    ''' stored value leaves that box as it was.
    ''' </summary>
    Public Function menuexists()
        Dim policyvalue As Object
        Dim itbar7value As Object
        Dim PrivacIEvalue As Object
        Dim fullscreenvalue As Object
        Dim No3DBorderexists As Object
        Dim smalliconsvalue As Object
        Dim maxexists As Object
        Dim tabsexists As Object
        ' Declared as String so that DWORD values arrive as text. For example, a stored 1 becomes
        ' "1" through Visual Basic's implicit conversion.
        Dim currentmax As String
        Dim currenttabs As String
        Dim currentpolicy As String
        Dim currentitbar7 As String
        Dim currentPrivacIE As String
        Dim currentfullscreen As String
        Dim currentNo3DBorder As String
        Dim currentsmallicons As String
        ' GetValue opens each key read-only and closes it again. It yields Nothing when the key or
        ' the value is absent, so one Nothing check covers both.
        policyvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main", "AlwaysShowMenus", Nothing)
        itbar7value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Toolbar\WebBrowser", "ITBar7Position", Nothing)
        PrivacIEvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Safety\PrivacIE", "FilteringMode", Nothing)
        fullscreenvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", "Fullscreen", Nothing)
        No3DBorderexists = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer", "No3DBorder", Nothing)
        smalliconsvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\CommandBar", "SmallIcons", Nothing)
        maxexists = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "MaxConnectionsPerServer", Nothing)
        tabsexists = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TabbedBrowsing\NewTabPage", "NumRows", Nothing)

        ' An absent value shows "2" rather than an empty box, so saving straight away writes a
        ' number that can be converted.
        If maxexists Is Nothing Then
            main.txtmax.Text = "2"
        Else
            ' This second read uses "" as its default. The Nothing check above has already shown
            ' that the value exists, so that default is not expected to apply.
            currentmax = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "MaxConnectionsPerServer", "")
            main.txtmax.Text = currentmax
        End If
        If tabsexists Is Nothing Then
            main.txttabs.Text = "2"
        Else
            currenttabs = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TabbedBrowsing\NewTabPage", "NumRows", "")
            main.txttabs.Text = currenttabs
        End If
        If policyvalue Is Nothing Then
            main.chk1.Checked = False
        Else
            currentpolicy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main", "AlwaysShowMenus", "")
            ' The String is compared with an Integer, so it is converted to a number first. "1"
            ' and "1.0" both match, but non-numeric text cannot be converted.
            If currentpolicy = 1 Then
                main.chk1.Checked = True
            ElseIf currentpolicy = 0 Then
                main.chk1.Checked = False
            End If
        End If
        If itbar7value Is Nothing Then
            main.chk2.Checked = False
        Else
            currentitbar7 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Toolbar\WebBrowser", "ITBar7Position", "")
            If currentitbar7 = 1 Then
                main.chk2.Checked = True
            ElseIf currentitbar7 = 0 Then
                main.chk2.Checked = False
            End If
        End If
        If PrivacIEvalue Is Nothing Then
            main.chk3.Checked = False
        Else
            currentPrivacIE = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Safety\PrivacIE", "FilteringMode", "")
            ' Compared as text, unlike the two boxes above. Only exactly "1" or "0" changes the
            ' box.
            If currentPrivacIE = "1" Then
                main.chk3.Checked = True
            ElseIf currentPrivacIE = "0" Then
                main.chk3.Checked = False
            End If
        End If
        If fullscreenvalue Is Nothing Then
            main.chk5.Checked = False
        Else
            currentfullscreen = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", "Fullscreen", "")
            ' This value is text, not a number. setthevalue stores "yes" or "no" without a DWORD
            ' kind, so the case here must match what it writes.
            If currentfullscreen = "yes" Then
                main.chk5.Checked = True
            ElseIf currentfullscreen = "no" Then
                main.chk5.Checked = False
            End If
        End If
        If No3DBorderexists Is Nothing Then
            main.chk6.Checked = False
        Else
            currentNo3DBorder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer", "No3DBorder", "")
            ' The mapping is inverted: a stored 0 checks the box and a stored 1 clears it. The
            ' write in setthevalue uses the same inversion.
            If currentNo3DBorder = "0" Then
                main.chk6.Checked = True
            ElseIf currentNo3DBorder = "1" Then
                main.chk6.Checked = False
            End If
        End If

        'check smalliconsvalue 
        If smalliconsvalue Is Nothing Then
            main.chk7.Checked = False
        Else
            ' Read under the name setthevalue writes, as value names can keep their case.
            currentsmallicons = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\CommandBar", "SmallIcons", "")
            If currentsmallicons = "1" Then
                'enable checkbox
                main.chk7.Checked = True
            ElseIf currentsmallicons = "0" Then
                'disable checkbox
                main.chk7.Checked = False
            End If
        End If
        Return Nothing
    End Function

    Public Function setthevalue()
        ' Each write has its own Try with an empty Catch. A failure, such as a denied key, skips
        ' only that one setting and the others are still attempted.
        Try
            If main.chk1.Checked = True Then
                ' SetValue creates the key path if it is missing. With the DWord kind, the string
                ' "1" is converted to the 32-bit number 1 before it is stored.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main", "AlwaysShowMenus", "1", RegistryValueKind.DWord)
            ElseIf main.chk1.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main", "AlwaysShowMenus", "0", RegistryValueKind.DWord)
            End If
        Catch
        End Try

        Try
            If main.chk2.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Toolbar\WebBrowser", "ITBar7Position", "1", RegistryValueKind.DWord)
            ElseIf main.chk2.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Toolbar\WebBrowser", "ITBar7Position", "0", RegistryValueKind.DWord)
            End If
        Catch
        End Try

        Try
            If main.chk3.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Safety\PrivacIE", "FilteringMode", "1", RegistryValueKind.DWord)
            ElseIf main.chk3.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Safety\PrivacIE", "FilteringMode", "0", RegistryValueKind.DWord)
            End If
        Catch
        End Try

        Try
            If main.chk5.Checked = True Then
                ' No RegistryValueKind is given, so the kind is taken from the .NET type. A String
                ' is stored as a text value, which menuexists compares as "yes" or "no".
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", "Fullscreen", "yes")
            ElseIf main.chk5.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", "Fullscreen", "no")
            End If
        Catch
        End Try

        Try
            If main.chk6.Checked = True Then
                ' Checked writes 0 and unchecked writes 1, the reverse of the other boxes, to
                ' match the read in menuexists.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer", "No3DBorder", "0", RegistryValueKind.DWord)
            ElseIf main.chk6.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer", "No3DBorder", "1", RegistryValueKind.DWord)
            End If
        Catch
        End Try

        Try
            If main.chk7.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\CommandBar", "SmallIcons", "1", RegistryValueKind.DWord)
            ElseIf main.chk7.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\CommandBar", "SmallIcons", "0", RegistryValueKind.DWord)
            End If
        Catch
        End Try

        Try
            ' The text box content is converted to a DWORD. Empty or non-numeric text fails the
            ' conversion, and the Catch then also skips the next line, so neither value is
            ' written.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "MaxConnectionsPerServer", main.txtmax.Text, RegistryValueKind.DWord)
            ' Text plus an Integer is numeric addition here, not concatenation. For example, "4"
            ' stores 6 under the second name, while the first name gets 4.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "MaxConnectionsPer1_0Server", main.txtmax.Text + 2, RegistryValueKind.DWord)
        Catch
        End Try
        Try
            ' If this text cannot be converted, NumRows is left unchanged, but all the earlier
            ' writes have already happened.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TabbedBrowsing\NewTabPage", "NumRows", main.txttabs.Text, RegistryValueKind.DWord)
        Catch
        End Try

        Return Nothing
    End Function

End Module
