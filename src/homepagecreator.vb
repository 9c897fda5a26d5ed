Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Twelve link slots, each a name box (txtNb) and a URL box (txtN). A URL box is enabled only while
''' its name box has text, and name box N+1 only while URL box N has text, so slots fill in order.
''' Only txt1b starts enabled. buttonmaker puts a tile on the page for every enabled URL box.
''' </summary>
Public Class homepagecreator

    ''' <summary>
    ''' Each assignment raises that box's TextChanged when the text actually changes, so the
    ''' enable/disable handlers run as the boxes empty. After this, txt1b is the only slot box left
    ''' enabled.
    ''' </summary>
    Private Sub btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclear.Click

        ' Clearing URL box 1 first runs txt1_TextChanged, which disables name boxes 2–12 before
        ' any name box is emptied. The txt1b assignment that follows then runs txt1b_TextChanged,
        ' which disables and empties every later slot.
        txt1.Text = ""
        ' Once this assignment changes the text, the cascade in txt1b_TextChanged has finished
        ' before control comes back here. All 23 other slot boxes are then disabled and empty.
        txt1b.Text = ""

        ' txt1b's handler, run just above, has already emptied this box and every later one. These
        ' assignments normally change nothing, and a TextBox raises no TextChanged when its text
        ' does not actually change.
        txt2.Text = ""
        txt2b.Text = ""

        txt3.Text = ""
        txt3b.Text = ""

        txt4.Text = ""
        txt4b.Text = ""

        txt5.Text = ""
        txt5b.Text = ""

        txt6.Text = ""
        txt6b.Text = ""

        txt7.Text = ""
        txt7b.Text = ""

        txt8.Text = ""
        txt8b.Text = ""

        txt9.Text = ""
        txt9b.Text = ""

        txt10.Text = ""
        txt10b.Text = ""

        txt11.Text = ""
        txt11b.Text = ""

        txt12.Text = ""
        ' Last of the 24 assignments. The title box and the chkchange box are not touched, so they
        ' keep their values for the next page.
        txt12b.Text = ""

    End Sub

    ''' <summary>
    ''' Only enabled URL boxes are checked. A failing box shows a message, but the later boxes are
    ''' still checked. Each passing box calls buttonmaker, which reads every enabled box itself
    ''' rather than just the one that triggered it.
    ''' </summary>
    Sub checkurl()
        ' A single Try wraps all twelve checks. An exception inside any slot's buttonmaker call
        ' skips the checks of every later slot and shows only the generic message in the Catch
        ' below.
        Try
            ' Enabled, not text, decides which slots count. A slot whose URL box is enabled but
            ' empty is still checked here, and buttonmaker still writes a tile for it.
            If txt1.Enabled = True Then
                If txt1.Text.StartsWith("http://") = False Then
                    ' An enabled URL box left empty also ends up here. The message names the slot
                    ' by its display name.
                    MsgBox("Make sure " & txt1b.Text & " address begins with http://")
                ElseIf txt1.Text.StartsWith("http://") Then
                    ' buttonmaker rebuilds the whole page each time, so the file left on disk is
                    ' the one written by the last passing slot. With three passing slots the page
                    ' is written three times, and each run fetches every enabled slot's icon
                    ' again: nine icon requests for three slots.
                    buttonmaker()

                End If
            End If

            ' Slot 2 is checked even if slot 1 failed. A failed earlier slot still gets a tile in
            ' any page written here, because buttonmaker tests Enabled, not the outcome of these
            ' checks.
            If txt2.Enabled = True Then
                If txt2.Text.StartsWith("http://") = False Then
                    ' URL box 2 can only be enabled while txt2b has text, so under the slot rules
                    ' the name in this message is normally not blank.
                    MsgBox("Make sure " & txt2b.Text & " address begins with http://")
                ElseIf txt2.Text.StartsWith("http://") Then
                    ' This branch is the exact negation of the test above; the repeated StartsWith
                    ' is the same check again, so one of the two branches always runs.
                    buttonmaker()

                End If
            End If

            If txt3.Enabled = True Then
                If txt3.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt3b.Text & " address begins with http://")
                ElseIf txt3.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt4.Enabled = True Then
                If txt4.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt4b.Text & " address begins with http://")
                ElseIf txt4.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            ' This check runs only while URL box 5 is enabled. Under the handler rules that needs
            ' text in name box 5, and name box 5 itself opens only after URL box 4 gets text, so
            ' an enabled slot 5 normally implies slots 1–4 were filled first.
            If txt5.Enabled = True Then
                If txt5.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt5b.Text & " address begins with http://")
                ElseIf txt5.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            ' MsgBox blocks until it is dismissed. With several failing slots the user sees one
            ' dialog per slot, in slot order from 1 to 12, before any later slot is checked.
            If txt6.Enabled = True Then
                If txt6.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt6b.Text & " address begins with http://")
                ElseIf txt6.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt7.Enabled = True Then
                If txt7.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt7b.Text & " address begins with http://")
                ElseIf txt7.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt8.Enabled = True Then
                If txt8.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt8b.Text & " address begins with http://")
                ElseIf txt8.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt9.Enabled = True Then
                If txt9.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt9b.Text & " address begins with http://")
                ElseIf txt9.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt10.Enabled = True Then
                If txt10.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt10b.Text & " address begins with http://")
                ElseIf txt10.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            If txt11.Enabled = True Then
                If txt11.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt11b.Text & " address begins with http://")
                ElseIf txt11.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If

            ' Slot 12 is the last check. After it, control leaves the Try normally; no summary
            ' message is shown when every slot passes.
            If txt12.Enabled = True Then
                If txt12.Text.StartsWith("http://") = False Then
                    MsgBox("Make sure " & txt12b.Text & " address begins with http://")
                ElseIf txt12.Text.StartsWith("http://") Then
                    buttonmaker()

                End If
            End If
        Catch ex As Exception
            ' Also catches anything buttonmaker throws outside its own Try: creating the
            ' directory, SaveToDisk, and the registry step.
            MsgBox("Error with Web Addresses")
        End Try
    End Sub


    ''' <summary>
    ''' Writes the start page, replacing whatever file is already there. The target sits under
    ''' C:\Windows, so every step here needs write access to that folder.
    ''' </summary>
    Sub buttonmaker()
        ' Does nothing if the folder already exists. It must run before the image copies and the
        ' StreamWriter, which expect the folder to be there.
        IO.Directory.CreateDirectory("C:\Windows\IE9Homepage")
        ' The page refers to these images by bare file name, so they must sit in the same folder
        ' as the .htm. The tiles ask for "Underlay.png" while the file is saved as "underlay.png";
        ' this resolves because Windows file names are case-insensitive.
        embeddeditems.SaveToDisk("iconunderlay.png", "C:\Windows\IE9Homepage\iconunderlay.png")
        ' All three image copies run on every buttonmaker call, before the page is written. A
        ' failure in any of them leaves buttonmaker by exception into checkurl's Catch, so neither
        ' the page nor the registry step runs.
        embeddeditems.SaveToDisk("logounderlay.png", "C:\Windows\IE9Homepage\logounderlay.png")
        ' From the CSS below: underlay.png backs every tile, logounderlay.png is the band across
        ' the top of the page, and iconunderlay.png is the fallback icon used when a site's
        ' favicon cannot be loaded.
        embeddeditems.SaveToDisk("underlay.png", "C:\Windows\IE9Homepage\underlay.png")

        ' Icon failures are caught inside each tile's own Try, so this outer Catch sees mostly
        ' failures to open or write the file. When one happens, the rest of the markup is not
        ' written.
        Try

            ' This StreamWriter constructor creates the file or truncates an existing one and
            ' writes UTF-8 text.
            Dim sw As New System.IO.StreamWriter("C:\Windows\IE9Homepage\IE9Homepage.htm")
            ' The page is produced as one forward stream of WriteLine calls in document order.
            ' Tags opened on one line are closed on later ones, so moving or dropping a line
            ' changes the nesting of everything after it.
            sw.WriteLine("<html><head><style type=""text/css"">")
            sw.WriteLine("body{")
            ' Repeated horizontally only, so the image forms a band across the top of the page.
            sw.WriteLine("background-image:url('logounderlay.png');")
            sw.WriteLine("background-repeat:repeat-x;")
            ' Arial is the default for all body text, including tile labels. The heading overrides
            ' it with a font tag naming Tahoma.
            sw.WriteLine("font-family:Arial;")
            ' All four link states use black text with no underline, so visited and unvisited
            ' tiles look the same and the label text inside each tile shows no link styling.
            sw.WriteLine("}a:link{color: #000000;text-decoration: none;}a:visited {text-decoration: none;color: #000000;}a:hover {text-decoration: none;color: #000000;}a:active {text-decoration: none;color: #000000;}")
            ' txttitle only fills the h1 heading; the <title> element is always "Favorite Places".
            sw.WriteLine("</style>" & "<title>Favorite Places</title></head><body><center><h1><font face=""Tahoma"">" & txttitle.Text & "</font></h1><br><br><br>")
            ' Fixed box, 805 px wide and 272 px high, with overflow hidden. Each tile is 125 px
            ' plus a 4 px margin, so 129 px. Six tiles take 6 × 129 = 774 px of the width before
            ' table cell spacing. Two rows take 2 × 129 = 258 px of the height, and anything
            ' beyond is clipped.
            sw.WriteLine("<div style=""background-color:white; height:272px; width:805px;overflow:hidden;""></center><table border=""0""><tr>")
            ' The twelve tile blocks below differ only in which boxes they read, plus the row
            ' break written with slot 7. A change to one tile's markup or icon lookup has to be
            ' repeated in all twelve.
            If txt1.Enabled = True Then   'Url 1
                ' The href is the URL box text exactly as typed, inside double quotes; checkurl
                ' has tested only its prefix. The table cell opened here is closed by the label
                ' line at the end of this tile.
                sw.WriteLine("<td><a href=""" & txt1.Text & """>")
                ' This is the outer 125 × 125 px tile with the underlay image. The 4 px left and
                ' top margins give the 129 px step used in the width sum above, and overflow
                ' hidden clips anything larger than the tile.
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                ' A white panel inset 5 px from the tile edge. Its own overflow hidden keeps a
                ' long display name from spilling outside the panel.
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                ' A 32 × 32 px box for the icon, inset another 5 px. The img written next sits
                ' inside it, and the same WriteLine that writes the img also closes this div.
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                ' This inner Try covers only the icon lookup. A site that cannot be reached still
                ' gets a tile, just with the placeholder icon.
                Try
                    Dim favicon As String = txt1.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    ' A string that is not a valid absolute URI throws here and falls to the
                    ' Catch. An empty URL box, for example, gives just "/favicon.ico", which is
                    ' relative and also ends with the placeholder icon.
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    ' GetResponse throws on network failures and on error status codes, and the
                    ' cast throws if the response is not HTTP. Both cases go to the Catch and
                    ' produce the placeholder icon.
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    ' The stream belongs to the response. It is read only by Image.FromStream
                    ' below and is not closed separately from the response.
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    ' Decoding the body is what decides success: only a response that loads as an
                    ' image gets the remote address written into the page.
                    ' Closing the response also closes its stream and frees the connection for the
                    ' next icon, whether or not the body decodes.
                    Using response
                        ' Image.FromStream reads the body and throws ArgumentException when the
                        ' bytes are not an image format GDI+ can decode, such as an HTML page
                        ' returned with a success status.
                        theimage = Image.FromStream(s)
                    End Using
                    ' The decoded image is not kept. It served only as the test of whether the
                    ' body is an image, so it is released at once.
                    theimage.Dispose()
                    ' RequestUri is the address as requested, not any redirect target. The browser
                    ' fetches the icon from the site again each time the page is shown. The src
                    ' value is unquoted; AbsoluteUri escapes spaces, so the attribute still ends
                    ' at the space before style.
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    ' The local placeholder, resolved relative to the .htm folder.
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                ' Closes the 106 px and 125 px divs opened above; the 32 px icon div was closed
                ' together with the img.
                sw.WriteLine("<p align=""center"">" & txt1b.Text & "</p></div></div></td>")
            End If

            ' Slot 2 repeats slot 1's markup with txt2 and txt2b. The table row is still open, so
            ' tiles 1 to 6 sit side by side in the first row.
            If txt2.Enabled = True Then  ' Url 2
                sw.WriteLine("<td><a href=""" & txt2.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    ' The icon address is built per slot from that slot's own URL text. Two slots
                    ' pointing at the same site fetch the same icon twice.
                    Dim favicon As String = txt2.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    ' GetResponse blocks until the server answers or the request fails. Slots are
                    ' fetched one after another, so the total time is the sum of the waits for all
                    ' enabled slots.
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                ' As with slot 1, the label text is copied into the page unchanged, and this line
                ' ends the tile's cell.
                sw.WriteLine("<p align=""center"">" & txt2b.Text & "</p></div></div></td>")
            End If


            ' Tiles are written in slot order, so a site's position on the page is fixed by which
            ' slot holds it, not by its name or URL.
            If txt3.Enabled = True Then    'url 3
                sw.WriteLine("<td><a href=""" & txt3.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt3.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt3b.Text & "</p></div></div></td>")
            End If


            If txt4.Enabled = True Then    ' url4
                sw.WriteLine("<td><a href=""" & txt4.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt4.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt4b.Text & "</p></div></div></td>")
            End If


            If txt5.Enabled = True Then   'Url5
                sw.WriteLine("<td><a href=""" & txt5.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt5.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt5b.Text & "</p></div></div></td>")
            End If


            ' Slot 6 is the last tile written into the first row. If slot 7 is not enabled, the
            ' table ends with only this one row.
            If txt6.Enabled = True Then     ' url6
                sw.WriteLine("<td><a href=""" & txt6.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt6.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt6b.Text & "</p></div></div></td>")
            End If

            If txt7.Enabled = True Then    ' url7
                ' The second table row starts only when slot 7 is in use, which splits the tiles
                ' six per row.
                sw.WriteLine("</tr><tr><td><a href=""" & txt7.Text & """>")
                ' From here on the slot 7 tile is the same as the others; only the line above
                ' differs, in that it also closes the first row.
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt7.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt7b.Text & "</p></div></div></td>")
            End If

            ' Slots 8 to 12 continue the row that slot 7 opened. With slot 7 disabled they would
            ' be written into the first row instead, after the earlier tiles.
            If txt8.Enabled = True Then     'url8
                sw.WriteLine("<td><a href=""" & txt8.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt8.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt8b.Text & "</p></div></div></td>")
            End If

            If txt9.Enabled = True Then    'url9
                sw.WriteLine("<td><a href=""" & txt9.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt9.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt9b.Text & "</p></div></div></td>")
            End If

            If txt10.Enabled = True Then    'url10
                sw.WriteLine("<td><a href=""" & txt10.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt10.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt10b.Text & "</p></div></div></td>")
            End If

            If txt11.Enabled = True Then     'url11
                sw.WriteLine("<td><a href=""" & txt11.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt11.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt11b.Text & "</p></div></div></td>")
            End If

            ' Slot 12 is the last block, so the page never holds more than twelve tiles.
            If txt12.Enabled = True Then     ' url12
                sw.WriteLine("<td><a href=""" & txt12.Text & """>")
                sw.WriteLine("<div style=""background-image:url(Underlay.png); height:125px; width:125px; margin-left: 4px; margin-top: 4px;overflow:hidden;cursor:pointer;"">")
                sw.WriteLine("<div style=""background-color:white; height:106;width:106;margin-left: 5px; margin-top: 5px;overflow:hidden;cursor:pointer;top:2;"">")
                sw.WriteLine("<div style=""background-image:white; height:32px; width:32px;margin-left: 5px; margin-top: 5px;"">")
                Try
                    Dim favicon As String = txt12.Text & "/favicon.ico"
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(favicon)
                    Dim response As System.Net.HttpWebResponse
                    response = CType(request.GetResponse, Net.HttpWebResponse)
                    Dim s As System.IO.Stream
                    s = response.GetResponseStream()
                    Dim theimage As Image
                    Using response
                        theimage = Image.FromStream(s)
                    End Using
                    theimage.Dispose()
                    sw.WriteLine("<img src=" & request.RequestUri.AbsoluteUri & " style=""position: relative; left: 1; top: 1;""/></div>")
                Catch ex As Exception
                    sw.WriteLine("<img src=""iconunderlay.png"" style=""position: relative; left: 1; top: 1;""/></div>")
                End Try
                sw.WriteLine("<p align=""center"">" & txt12b.Text & "</p></div></div></td>")
            End If

            ' Closes the table and the fixed 805 × 272 box opened before the tiles.
            sw.WriteLine("</td></tr></table></div>")
            ' Seven line breaks push the footer down below the tile box. This line also closes
            ' body and html, so any markup written after it would fall outside the document.
            sw.WriteLine("<br><br><br><br><br><br><br><center><div id=""footer""><font color=""blue""><a href=""http://www.freewarecorner.example/"" title=""Visit Freeware Corner"">Freeware Corner</a></font></div></center>" & "</body></html>")
            ' Close flushes the buffered text to the file; the page on disk is incomplete until
            ' this runs.
            sw.Close()
        Catch ex As Exception
            ' After this message, execution still falls through to the registry step below.
            MsgBox("Error creating homepage file")
        End Try

        ' Reached even when writing the page failed. The read also runs when chkchange is
        ' unchecked.
        Dim start As Object
        ' OpenSubKey returns Nothing when the key does not exist; ?. then yields Nothing too.
        start = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\Main", True)?.GetValue("Start Page")

        ' Registry.SetValue creates the value if it is absent and overwrites it otherwise. The new
        ' home page is the local file path.
        If chkchange.Checked = True Then
            ' Both branches make the same call with the same path and value, so the result is the
            ' same whether or not a Start Page value was already present.
            If start Is Nothing Then
                ' SetValue with a full HKEY_CURRENT_USER path also creates the Main key when it
                ' does not exist, and it stores the path as a string value.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", _
            "Start Page", "C:\Windows\IE9Homepage\IE9Homepage.htm")
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", _
          "Start Page", "C:\Windows\IE9Homepage\IE9Homepage.htm")
            End If
        ElseIf chkchange.Checked = False Then
            ' Leaving here makes no change to the registry. The page file written above stays on
            ' disk either way.
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' An empty name turns off and clears slot 1 and every later slot. A non-empty name enables
    ''' only URL box 1; name box 2 waits for URL box 1 to get text.
    ''' </summary>
    Private Sub txt1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1b.TextChanged
        ' Worked trace with slots 1–3 filled, when the user deletes txt1b's text: the 23 later
        ' boxes are disabled first. Then txt1.Text = "" runs txt1_TextChanged, and txt2b.Text = ""
        ' runs txt2b_TextChanged, which clears slots 2–12 again before control returns here.
        If txt1b.Text = "" Then
            ' Every box is disabled before any clearing starts, and the nested handlers that the
            ' clearing triggers only ever disable or clear. So no box is re-enabled part way
            ' through the cascade.
            txt1.Enabled = False
            txt2.Enabled = False
            txt2b.Enabled = False
            txt3.Enabled = False
            txt3b.Enabled = False
            txt4.Enabled = False
            txt4b.Enabled = False
            txt5.Enabled = False
            txt5b.Enabled = False
            txt6.Enabled = False
            txt6b.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            ' Setting a box to "" raises its own TextChanged when it held text, so the later
            ' handlers run too and end in the same disabled, empty state.
            txt1.Text = ""
            txt2.Text = ""
            txt2b.Text = ""
            txt3.Text = ""
            txt3b.Text = ""
            txt4.Text = ""
            txt4b.Text = ""
            txt5.Text = ""
            txt5b.Text = ""
            txt6.Text = ""
            txt6b.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""

        Else
            ' Only URL box 1 is enabled here; its own text decides whether name box 2 opens. After
            ' a name is cleared and typed again, URL box 1 starts empty, because the empty branch
            ' cleared it.
            txt1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same rule as txt1b_TextChanged, starting at slot 2: an empty name turns off and clears this
    ''' slot and all later ones. Slot 1 is untouched.
    ''' </summary>
    Private Sub txt2b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2b.TextChanged
        ' Emptying name box 2 leaves slot 1 untouched and does not disable txt2b itself. While URL
        ' box 1 still has text, the user can type a new name here straight away.
        If txt2b.Text = "" Then
            txt2.Enabled = False
            txt3.Enabled = False
            txt3b.Enabled = False
            txt4.Enabled = False
            txt4b.Enabled = False
            txt5.Enabled = False
            txt5b.Enabled = False
            txt6.Enabled = False
            txt6b.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt2.Text = ""
            txt3.Text = ""
            txt3b.Text = ""
            txt4.Text = ""
            txt4b.Text = ""
            txt5.Text = ""
            txt5b.Text = ""
            txt6.Text = ""
            txt6b.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""

        Else

            ' URL box 2 is enabled, while name box 3 waits for text in URL box 2, just as slot 1
            ' does for name box 2.
            txt2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same cascade, starting at slot 3. An empty name disables and empties URL box 3 and both
    ''' boxes of slots 4–12, 19 boxes in all; this name box itself stays enabled.
    ''' </summary>
    Private Sub txt3b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt3b.TextChanged
        If txt3b.Text = "" Then
            txt3.Enabled = False
            txt4.Enabled = False
            txt4b.Enabled = False
            txt5.Enabled = False
            txt5b.Enabled = False
            txt6.Enabled = False
            txt6b.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt3.Text = ""
            txt4.Text = ""
            txt4b.Text = ""
            txt5.Text = ""
            txt5b.Text = ""
            txt6.Text = ""
            txt6b.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 4 version of the cascade. An empty name disables and clears URL box 4 and the 16 boxes
    ''' of slots 5–12, 17 boxes in all.
    ''' </summary>
    Private Sub txt4b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt4b.TextChanged
        If txt4b.Text = "" Then
            txt4.Enabled = False
            txt5.Enabled = False
            txt5b.Enabled = False
            txt6.Enabled = False
            txt6b.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False


            txt4.Text = ""
            txt5.Text = ""
            txt5b.Text = ""
            txt6.Text = ""
            txt6b.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""

        Else
            ' Enabling is never cascaded: this opens URL box 4 only, and nothing after slot 4
            ' changes until its own boxes get text.
            txt4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 version: an empty name disables and clears URL box 5 and both boxes of slots 6–12, 15
    ''' boxes in all.
    ''' </summary>
    Private Sub txt5b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt5b.TextChanged
        If txt5b.Text = "" Then
            txt5.Enabled = False
            txt6.Enabled = False
            txt6b.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt5.Text = ""
            txt6.Text = ""
            txt6b.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt5.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 6 version: an empty name disables and clears URL box 6 and both boxes of slots 7–12, 13
    ''' boxes in all.
    ''' </summary>
    Private Sub txt6b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt6b.TextChanged
        If txt6b.Text = "" Then
            txt6.Enabled = False
            txt7.Enabled = False
            txt7b.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt6.Text = ""
            txt7.Text = ""
            txt7b.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt6.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 7 version: an empty name disables and clears URL box 7 and both boxes of slots 8–12, 11
    ''' boxes in all. Because buttonmaker starts the second row only for an enabled slot 7, this
    ''' also removes that row.
    ''' </summary>
    Private Sub txt7b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt7b.TextChanged
        If txt7b.Text = "" Then
            txt7.Enabled = False
            txt8.Enabled = False
            txt8b.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt7.Text = ""
            txt8.Text = ""
            txt8b.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt7.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 8 version: an empty name disables and clears URL box 8 and both boxes of slots 9–12, 9
    ''' boxes in all.
    ''' </summary>
    Private Sub txt8b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt8b.TextChanged
        If txt8b.Text = "" Then
            txt8.Enabled = False
            txt9.Enabled = False
            txt9b.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt8.Text = ""
            txt9.Text = ""
            txt9b.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt8.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 9 version: an empty name disables and clears URL box 9 and both boxes of slots 10–12, 7
    ''' boxes in all.
    ''' </summary>
    Private Sub txt9b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt9b.TextChanged
        If txt9b.Text = "" Then
            txt9.Enabled = False
            txt10.Enabled = False
            txt10b.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt9.Text = ""
            txt10.Text = ""
            txt10b.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""


        Else
            txt9.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 10 version: an empty name disables and clears URL box 10 and both boxes of slots 11 and
    ''' 12, 5 boxes in all.
    ''' </summary>
    Private Sub txt10b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt10b.TextChanged
        If txt10b.Text = "" Then
            txt10.Enabled = False
            txt11.Enabled = False
            txt11b.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt10.Text = ""
            txt11.Text = ""
            txt11b.Text = ""
            txt12.Text = ""
            txt12b.Text = ""

        Else
            txt10.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 11 version: an empty name disables and clears URL box 11 and both boxes of slot 12, 3
    ''' boxes in all.
    ''' </summary>
    Private Sub txt11b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt11b.TextChanged
        If txt11b.Text = "" Then
            txt11.Enabled = False
            txt12.Enabled = False
            txt12b.Enabled = False

            txt11.Text = ""
            txt12.Text = ""
            txt12b.Text = ""
        Else
            txt11.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 12 is the last, so only its own URL box depends on it.
    ''' </summary>
    Private Sub txt12b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt12b.TextChanged
        If txt12b.Text = "" Then
            txt12.Enabled = False
            ' Emptying URL box 12 does not affect any other box in this class, so the slot 12
            ' cascade stops here.
            txt12.Text = ""
        Else
            txt12.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Text in URL box 1 enables only name box 2. Emptying it disables name boxes 2–12 but leaves
    ''' their text and every URL box's Enabled state as they are.
    ''' </summary>
    Private Sub txt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1.TextChanged
        ' URL box 1 gates only name box 2. The test is for exactly empty text, so a URL of only
        ' spaces still counts as filled and opens the next name box.
        If txt1.Text = "" Then
            txt2b.Enabled = False
            txt3b.Enabled = False
            txt4b.Enabled = False
            txt5b.Enabled = False
            txt6b.Enabled = False
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            ' Only name box 2 reopens here. If the user empties and refills URL box 1 while slots
            ' 2–3 are filled, name box 3 stays disabled until URL box 2's text is edited, because
            ' txt2_TextChanged runs only when that text changes.
            txt2b.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The same gate one step on. URL box 2's text controls name box 3, and emptying it disables
    ''' the 10 name boxes 3–12 without clearing any text.
    ''' </summary>
    Private Sub txt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2.TextChanged
        If txt2.Text = "" Then
            txt3b.Enabled = False
            txt4b.Enabled = False
            txt5b.Enabled = False
            txt6b.Enabled = False
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt3b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 3 gates name box 4. Emptying it disables the 9 name boxes 4–12; their text and all
    ''' URL boxes keep their state.
    ''' </summary>
    Private Sub txt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt3.TextChanged
        If txt3.Text = "" Then
            txt4b.Enabled = False
            txt5b.Enabled = False
            txt6b.Enabled = False
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt4b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 4 gates name box 5. Emptying it disables the 8 name boxes 5–12.
    ''' </summary>
    Private Sub txt4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt4.TextChanged
        If txt4.Text = "" Then
            txt5b.Enabled = False
            txt6b.Enabled = False
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt5b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 5 gates name box 6. Emptying it disables the 7 name boxes 6–12.
    ''' </summary>
    Private Sub txt5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt5.TextChanged
        If txt5.Text = "" Then
            txt6b.Enabled = False
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt6b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 6 gates name box 7, the first slot of the second tile row. Emptying it disables the
    ''' 6 name boxes 7–12.
    ''' </summary>
    Private Sub txt6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt6.TextChanged
        If txt6.Text = "" Then
            txt7b.Enabled = False
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt7b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 7 gates name box 8. Emptying it disables the 5 name boxes 8–12.
    ''' </summary>
    Private Sub txt7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt7.TextChanged
        If txt7.Text = "" Then
            txt8b.Enabled = False
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt8b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 8 gates name box 9. Emptying it disables the 4 name boxes 9–12.
    ''' </summary>
    Private Sub txt8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt8.TextChanged
        If txt8.Text = "" Then
            txt9b.Enabled = False
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt9b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 9 gates name box 10. Emptying it disables the 3 name boxes 10–12.
    ''' </summary>
    Private Sub txt9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt9.TextChanged
        If txt9.Text = "" Then
            txt10b.Enabled = False
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt10b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' URL box 10 gates name box 11. Emptying it disables name boxes 11 and 12.
    ''' </summary>
    Private Sub txt10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt10.TextChanged
        If txt10.Text = "" Then
            txt11b.Enabled = False
            txt12b.Enabled = False
        Else
            txt11b.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Last link in the chain: URL box 11 controls only name box 12.
    ''' </summary>
    Private Sub txt11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt11.TextChanged
        If txt11.Text = "" Then
            txt12b.Enabled = False
        Else
            txt12b.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Validation and page writing both start from checkurl; nothing is written if no URL box is
    ''' enabled.
    ''' </summary>
    Private Sub btncreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreate.Click
        ' Everything runs on the UI thread, including the icon requests inside buttonmaker, so the
        ' form does not respond until every check and page write has finished.
        checkurl()
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and everything typed into it, rather than disposing it.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' The page already on disk and any Start Page value written earlier stay as they were when
        ' the form is hidden.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The path in this text must match the one buttonmaker writes to.
    ''' </summary>
    Private Sub lblhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblhelp.Click
        ' The text is fixed and shown in one MsgBox. Each pair of vbCrLf puts a blank line between
        ' the sentences.
        MsgBox("Create a name to be displayed by typing the name in the Display Name Field" & vbCrLf & vbCrLf & _
               "Type or paste a web address in the Web Url Field. Make sure to include " & vbCrLf & vbCrLf & _
               "Http:// and remove any extra characters after .com,.net,.org......" & vbCrLf & vbCrLf & _
               "For advanced users, you may modify the html file used to your own" & vbCrLf & vbCrLf & _
               "liking. The file is located at the following location" & vbCrLf & vbCrLf & _
               "C:\Windows\IE9Homepage\IE9Homepage.htm")
    End Sub
    ''' <summary>
    ''' The Load handler is empty, so no box's Enabled or Text value is set in code when the form
    ''' loads.
    ''' </summary>
    Private Sub homepagecreator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
