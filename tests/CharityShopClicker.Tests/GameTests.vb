''' <summary>
''' Drives the game's own frmMain, shown as the program shows it, through its buttons, menus and
''' timers. The save file goes to a folder of each test's own, and the update check to a server that
''' the tests run on 127.0.0.1.
''' </summary>
Public Class GameTests
    Implements IDisposable

    ''' <summary>
    ''' One listener shared by every test instance. The shared constructor starts it once and
    ''' nothing stops it, so all tests reach the same loopback server.
    ''' </summary>
    Private Shared ReadOnly updateServer As New HttpListener()
    ''' <summary>
    ''' FreePort returns a port that was free when the class was loaded, and the shared constructor
    ''' then binds the listener to it.
    ''' </summary>
    Private Shared ReadOnly updatePort As Integer = FreePort()
    ''' <summary>
    ''' A fresh GUID for each test instance gives each test its own folder, so a save written by one
    ''' test never appears in another test's SaveFiles.
    ''' </summary>
    Private ReadOnly saveFolder As String = Path.Combine(Path.GetTempPath(), "csc-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly game As CharityShopClicker.frmMain

    ''' <summary>
    ''' The update server answers /VERSION/Version.txt with VERSION, so each check gets the version
    ''' that its own address names.
    ''' </summary>
    Shared Sub New()
        ' HttpListener prefixes must end with a slash, and this one takes every path on the chosen
        ' port.
        updateServer.Prefixes.Add("http://127.0.0.1:" & updatePort & "/")
        updateServer.Start()
        ' GetContext blocks until a request arrives, so this endless loop on a thread-pool thread
        ' serves one request at a time.
        Task.Run(Sub()
                     Do
                         Dim request = updateServer.GetContext()
                         ' For "/9.9.9/Version.txt" the segments are "/", "9.9.9/" and
                         ' "Version.txt", so Segments(1) with its slash trimmed gives "9.9.9",
                         ' sent back followed by a line feed.
                         Dim body = Text.Encoding.ASCII.GetBytes(request.Request.Url.Segments(1).TrimEnd("/"c) & vbLf)
                         request.Response.OutputStream.Write(body, 0, body.Length)
                         request.Response.Close()
                     Loop
                 End Sub)
    End Sub

    Public Sub New()
        ' This is set before the form is built, so the form's save lands somewhere under
        ' saveFolder, which SaveFiles searches at any depth.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", saveFolder)
        ' 1.0.0 matches the version the form shows, so by default a check finds nothing newer. The
        ' update test repoints this setting for each of its checks.
        PointUpdateCheckAt("http://127.0.0.1:" & updatePort & "/1.0.0/Version.txt")
        game = New CharityShopClicker.frmMain()
        game.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed first. The folder is deleted with its contents only if a save created
        ' it.
        game.Dispose()
        If Directory.Exists(saveFolder) Then Directory.Delete(saveFolder, True)
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the operating system pick a free port, which LocalEndpoint reports after
        ' Start. Stop then releases it, so either the update server can bind it or, in the update
        ' test, nothing listens there.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Private Shared Sub PointUpdateCheckAt(url As String)
        ' The setting is written by key on the shared default settings object, so the next update
        ' check in the same process reads the new address.
        CharityShopClicker.My.MySettings.Default("UpdateUrl") = url
    End Sub

    ''' <summary>Calls a control's or timer's protected On... method, as a real mouse or tick does.</summary>
    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' NonPublic with Instance is needed to find protected methods such as OnMouseClick and
        ' OnTick. e is passed as their single argument.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Runs a job, answers the message box that it shows with the named button and returns the
    ''' box's "caption: text", or Nothing when it showed none. Mono's message box keeps its text in
    ''' the field msgbox_text.
    ''' </summary>
    Private Shared Function Answer(button As String, job As Action) As String
        Dim seen As String = Nothing
        ' A message box blocks job until it closes, but this timer still ticks on the UI thread
        ' inside the box's modal loop, every 50 ms.
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick, Sub()
                                       ' The message box is taken to be the first open form that
                                       ' is modal. If none is open the tick does nothing, and seen
                                       ' stays Nothing.
                                       Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                       If box Is Nothing Then Exit Sub
                                       seen = box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                       ' First throws if no button on the box has exactly this
                                       ' text.
                                       box.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                                   End Sub
            watch.Start()
            ' The job runs synchronously and returns only after the box is dismissed. Using then
            ' disposes the timer so it cannot tick into later code.
            job()
        End Using
        ' Each tick that finds a box overwrites seen, so a job that shows several boxes returns
        ' the last one.
        Return seen
    End Function

    Private Function Box(name As String) As Control
        ' Find with True searches nested containers, so boxes inside group boxes are found. Single
        ' throws on zero or several matches.
        Return game.Controls.Find(name, True).Single()
    End Function

    Private Function SaveFiles() As String()
        ' An empty array stands for no save yet, which Assert.Empty in the exit test relies on.
        Return If(Directory.Exists(saveFolder), Directory.GetFiles(saveFolder, "SaveData.xml", SearchOption.AllDirectories), {})
    End Function

    <Fact>
    Public Sub StartShowsTheShopFromTheHiddenValues()
        Assert.NotNull(game.btnCharityShop.BackgroundImage)
        Assert.Equal("v1.0.0 (Alpha)", game.lblVersion.Text)
        Assert.Equal("Bric-a-Brac" & vbNewLine & "(£100)" & vbNewLine & "+£10/s", game.btnBricca.Text)
        Assert.Equal("Home Media" & vbNewLine & "(£10000)" & vbNewLine & "+£20/s", game.btnHomeMedia.Text)
        Assert.Equal("Clothing" & vbNewLine & "(£25000)" & vbNewLine & "+£30/s", game.btnClothing.Text)
        Assert.Equal("PR Campaign" & vbNewLine & "(£10)", game.btnPRC.Text)
        Assert.Equal("Good Plates" & vbNewLine & "(£100)", game.btnTheGoodPlates.Text)
        Assert.Equal("Latest Releases" & vbNewLine & "(£500)", game.btnLatestReleases.Text)
        Assert.Equal("Designer Labels" & vbNewLine & "(£1000)", game.btnDesignerLabels.Text)
        ' All three timers are already running once the form is shown.
        Assert.True(game.tmrPerSecondIncome.Enabled AndAlso game.tmrClearText.Enabled AndAlso game.tmrAutoSave.Enabled)
    End Sub

    <Fact>
    Public Sub MouseClickOnTheShopEarnsMoneyPerClickButKeyboardClickDoesNot()
        game.txtMoneyPerClick.Text = "3"
        ' Money is 0 to begin with, so one mouse click at 3 per click gives 3.
        Raise(game.btnCharityShop, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Assert.Equal("3", game.txtAvailableMoney.Text)
        ' PerformClick raises Click but not MouseClick, so the shop earns nothing here.
        game.btnCharityShop.PerformClick()
        Assert.Equal("3", game.txtAvailableMoney.Text)
    End Sub

    <Fact>
    Public Sub IncomeTickAddsMoneyPerSecond()
        game.txtAvailableMoney.Text = "5"
        game.txtMoneyPerSecond.Text = "7"
        Raise(game.tmrPerSecondIncome, "OnTick", EventArgs.Empty)
        Assert.Equal("12", game.txtAvailableMoney.Text)
    End Sub

    <Theory>
    <InlineData("btnBricca", "txtBriccaCost", "txtOwnedBricca", "Bric-a-Brac", 10)>
    <InlineData("btnHomeMedia", "txtHMCost", "txtHMOwned", "Home Media", 20)>
    <InlineData("btnClothing", "txtClothingCost", "txtClothingOwned", "Clothing", 30)>
    Public Sub BuyingADepartmentPaysRaisesItsCostAndRebuildsMoneyPerSecond(button As String, cost As String, owned As String, department As String, output As Integer)
        Dim buy As Button = Box(button)
        ' Every department starts with one owned, so after one purchase the total per second is,
        ' for Bric-a-Brac, 2×10 + 20 + 30 = 80, which is 60 + output.
        game.txtOwnedBricca.Text = "1"
        game.txtHMOwned.Text = "1"
        game.txtClothingOwned.Text = "1"
        Box(cost).Text = "133"
        ' Money is one short of the cost of 133, so nothing changes but the status message.
        game.txtAvailableMoney.Text = "132"
        buy.PerformClick()
        Assert.Equal("You cannot afford that.", game.tssMessages.Text)
        Assert.Equal({"132", "133", "1"}, {game.txtAvailableMoney.Text, Box(cost).Text, Box(owned).Text})

        game.txtAvailableMoney.Text = "140"
        buy.PerformClick()
        ' 140 − 133 leaves 7, the cost moves from 133 to 146, and the owned count goes from 1 to
        ' 2.
        Assert.Equal({"7", "146", "2"}, {game.txtAvailableMoney.Text, Box(cost).Text, Box(owned).Text})
        Assert.Equal(CStr(60 + output), game.txtMoneyPerSecond.Text)
        Assert.Equal(department & vbNewLine & "(£146)" & vbNewLine & "+£" & output & "/s", buy.Text)

        ' A zero cost makes the click show a box captioned "Error" instead of buying, and the
        ' money stays at 7.
        Box(cost).Text = "0"
        Assert.StartsWith("Error: This is not supposed to be free.", Answer("OK", AddressOf buy.PerformClick))
        Assert.Equal("7", game.txtAvailableMoney.Text)
    End Sub

    <Fact>
    Public Sub PRCampaignAddsOneToEachClickAndRaisesItsCostByAQuarter()
        game.txtAvailableMoney.Text = "30"
        game.txtPRCost.Text = "23"
        game.btnPRC.PerformClick()
        ' 30 − 23 leaves 7, the money per click goes from 1 to 2, and the cost goes from 23 to 23
        ' × 1.25 = 28.75, shown as 29.
        Assert.Equal({"7", "2", "29"}, {game.txtAvailableMoney.Text, game.txtMoneyPerClick.Text, game.txtPRCost.Text})
        Assert.Equal("PR Campaign" & vbNewLine & "(£29)", game.btnPRC.Text)
        ' 7 is below the new cost of 29, so the click earns no extra money per click.
        game.btnPRC.PerformClick()
        Assert.Equal("You cannot afford that.", game.tssMessages.Text)
        Assert.Equal("2", game.txtMoneyPerClick.Text)
    End Sub

    <Theory>
    <InlineData("btnTheGoodPlates", "txtTGPCost", "100", "111", "txtBriccaOutput", "11", "txtOwnedBricca", "btnBricca", "Good Plates")>
    <InlineData("btnLatestReleases", "txtLRCost", "500", "550", "txtMediaOutput", "22", "txtHMOwned", "btnHomeMedia", "Latest Releases")>
    <InlineData("btnDesignerLabels", "txtDLCost", "1000", "1100", "txtClothingOut", "33", "txtClothingOwned", "btnClothing", "Designer Labels")>
    Public Sub AnOutputUpgradeRaisesItsDepartmentsOutputAndItsCostRoundedUp(button As String, cost As String, price As String, newPrice As String, output As String, newOutput As String, owned As String, department As String, upgrade As String)
        Dim buy As Button = Box(button)
        ' Only this department's owned count is set, and the money-per-second assertion expects 2
        ' × newOutput. For Good Plates that is 2 × 11 = 22.
        Box(owned).Text = "2"
        game.txtAvailableMoney.Text = CStr(CLng(price) - 1)
        buy.PerformClick()
        Assert.Equal("You cannot afford that.", game.tssMessages.Text)
        Assert.Equal(price, Box(cost).Text)

        game.txtAvailableMoney.Text = price
        buy.PerformClick()
        ' Paying exactly the price leaves 0.
        Assert.Equal({"0", newPrice, newOutput}, {game.txtAvailableMoney.Text, Box(cost).Text, Box(output).Text})
        Assert.Equal(CStr(2 * CLng(newOutput)), game.txtMoneyPerSecond.Text)
        Assert.Equal(upgrade & vbNewLine & "(£" & newPrice & ")", buy.Text)
        Assert.EndsWith(vbNewLine & "+£" & newOutput & "/s", Box(department).Text)

        ' A zero cost shows the error box, and the department's output keeps its upgraded value.
        Box(cost).Text = "0"
        Assert.StartsWith("Error: This is not supposed to be free.", Answer("OK", AddressOf buy.PerformClick))
        Assert.Equal(newOutput, Box(output).Text)
    End Sub

    <Fact>
    Public Sub SavedStateComesBackOnLoadIntoAFreshForm()
        ' Before any save, loading shows an error box.
        Assert.Equal("Error: No saved data found.", Answer("OK", AddressOf game.mnuLoadGame.PerformClick))

        game.txtAvailableMoney.Text = "26000"
        ' Clothing at 25000 and Designer Labels at 1000 use up the whole 26000.
        game.btnClothing.PerformClick()
        game.btnDesignerLabels.PerformClick()
        game.btnPRC.PerformClick()
        game.mnuSaveGame.PerformClick()
        Assert.Equal("Game data saved successfully!", game.tssMessages.Text)
        ' The texts of the hidden group's text boxes and of the three money boxes are captured as
        ' name=text pairs, to be compared with the form that loads the save.
        Dim hidden = game.grpHiddenThings.Controls.OfType(Of TextBox)().Append(game.txtAvailableMoney).Append(game.txtMoneyPerSecond).Append(game.txtMoneyPerClick)
        Dim saved = hidden.Select(Function(t) t.Name & "=" & t.Text).ToArray()

        ' The environment variable is still set, so this second form reads the save written above.
        Using loaded As New CharityShopClicker.frmMain()
            loaded.Show()
            loaded.mnuLoadGame.PerformClick()
            Assert.Equal("Game data loaded successfully!", loaded.tssMessages.Text)
            Assert.Equal(saved, hidden.Select(Function(t) t.Name & "=" & loaded.Controls.Find(t.Name, True).Single().Text).ToArray())
            Assert.Equal("Designer Labels" & vbNewLine & "(£1100)", loaded.btnDesignerLabels.Text)
            ' The Clothing button shows the output of 33 per second that the Designer Labels
            ' upgrade gave before saving.
            Assert.Equal("Clothing" & vbNewLine & "(£27500)" & vbNewLine & "+£33/s", loaded.btnClothing.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesOnYesAndLeavesTheGameOnNo()
        ' Answering No writes no save, and the form stays visible.
        Assert.Equal("Close Shop: Are you sure you want to exit?" & Environment.NewLine & Environment.NewLine & "Your progress will be saved automatically.", Answer("No", AddressOf game.mnuExitGame.PerformClick))
        Assert.Empty(SaveFiles())
        Assert.True(game.Visible)

        Answer("Yes", AddressOf game.mnuExitGame.PerformClick)
        ' Application.Exit posts a quit message that would end the next message box's loop at once.
        Application.DoEvents()
        ' Answering Yes leaves exactly one save file.
        Assert.Single(SaveFiles())
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Assert.StartsWith("About: Charity Shop Clicker v1.0.0 (Alpha)", Answer("OK", AddressOf game.mnuAbout.PerformClick))
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersANewerVersionOnlyAndReportsAMissingServer()
        Dim check = Sub()
                        ' The update check returns a task, and pumping messages until it completes
                        ' lets its message box appear and Answer's timer tick on the UI thread.
                        Dim checking = game.CheckForUpdates()
                        While Not checking.IsCompleted
                            Application.DoEvents()
                        End While
                    End Sub
        PointUpdateCheckAt("http://127.0.0.1:" & updatePort & "/9.9.9/Version.txt")
        ' 9.9.9 is newer than 1.0.0, so an offer box appears, which the test declines.
        Assert.StartsWith("Update Available: Version 9.9.9 is available.", Answer("No", check))
        PointUpdateCheckAt("http://127.0.0.1:" & updatePort & "/1.0.0/Version.txt")
        ' The same version as the form's shows no box at all, so Answer returns Nothing.
        Assert.Null(Answer("OK", check))
        ' A port freshly released by FreePort has no listener, so the request fails and an error
        ' box reports it.
        PointUpdateCheckAt("http://127.0.0.1:" & FreePort() & "/1.0.0/Version.txt")
        Assert.StartsWith("Error: Error checking for updates:", Answer("OK", check))
    End Sub

    <Fact>
    Public Sub TimersClearTheStatusAndAutoSave()
        game.tssMessages.Text = "Game data loaded successfully!"
        ' One tick of the clear timer empties the status text.
        Raise(game.tmrClearText, "OnTick", EventArgs.Empty)
        Assert.Equal("", game.tssMessages.Text)
        Raise(game.tmrAutoSave, "OnTick", EventArgs.Empty)
        ' One autosave tick writes exactly one save file.
        Assert.Single(SaveFiles())
    End Sub
End Class
