' Runs a clicker game whose whole state lives in the form's text boxes: every handler parses the
' boxes it needs into Long, changes the values and writes them back as text. Clicking the shop
' adds the per-click amount, and a timer adds the per-second amount. Purchase buttons take a
' price, raise that price, and then raise an owned count, the per-click amount or a shop's unit
' output. After any change to counts or outputs, CalculateMPS rebuilds the per-second total, and
' button captions are rebuilt from the boxes, so a box must be written before its caption.
' SaveGame and the load menu copy the boxes to and from an XML file through SaveData; auto-save,
' exit and startup also drive saving and an update check.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Net.Http

Public Class frmMain

    ''' <summary>
    ''' Holds Major.Minor.Build, three parts only, so that CheckForUpdates can parse it with New
    ''' Version and compare it to the downloaded text.
    ''' </summary>
    Dim currentVersion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

    ''' <summary>
    ''' The money total round-trips through the text box, so each click reads it, adds the per-click
    ''' amount and writes it back. Other handlers see the new value at once, because the box is the
    ''' only store.
    ''' </summary>
    Private Sub btnCharityShop_MouseClick(sender As Object, e As EventArgs) Handles btnCharityShop.MouseClick
        'Add the money per click to the money counter when the button is clicked
        Dim AvailableMoney As Long = CLng(txtAvailableMoney.Text)
        Dim MoneyPerClick As Long = CLng(txtMoneyPerClick.Text)
        Dim MoneyTotal As Long = AvailableMoney + MoneyPerClick
        txtAvailableMoney.Text = (MoneyTotal)
    End Sub

    ''' <summary>
    ''' Adds whatever txtMoneyPerSecond holds at each tick. That box is written only by CalculateMPS
    ''' and by loading a save, so buying something changes income from the next tick on.
    ''' </summary>
    Private Sub tmrPerSecondIncome_Tick(sender As Object, e As EventArgs) Handles tmrPerSecondIncome.Tick
        'Add money every second according to the amount in the money per second textbox
        Dim AvailableMoney As Long = CLng(txtAvailableMoney.Text)
        Dim MoneyPerSecond As Long = CLng(txtMoneyPerSecond.Text)
        Dim MoneyTotal As Long = AvailableMoney + MoneyPerSecond
        txtAvailableMoney.Text = (MoneyTotal)
    End Sub

    ''' <summary>
    ''' Buys one Bric-a-Brac shop. Each purchase raises the price by 10%, and a cost of 0 is refused
    ''' before any money moves. The purchase adds to the owned count, and CalculateMPS turns that
    ''' count into income.
    ''' </summary>
    Private Sub btnBricca_Click(sender As Object, e As EventArgs) Handles btnBricca.Click
        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim BriccaCost As Long = txtBriccaCost.Text
        Dim OwnedBricca As Long = txtOwnedBricca.Text

        ' A cost of 0 never fails the affordability test, so it falls through to the ElseIf and is
        ' refused with the message box instead of being bought.
        If AvailableMoney < BriccaCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf BriccaCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - BriccaCost
            ' The product is a Double, and FormatNumber with 0 decimals rounds it to whole-number
            ' text that CLng reads back; for example 100 becomes 110, and 11 becomes 12.1 and then
            ' 12.
            BriccaCost = CLng(FormatNumber(BriccaCost * 1.1, 0))

            txtAvailableMoney.Text = AvailableMoney
            txtBriccaCost.Text = BriccaCost
            ' The caption shows the new price and the unchanged per-unit output, so it is built
            ' only after txtBriccaCost has been written.
            btnBricca.Text = ("Bric-a-Brac" & vbNewLine & "(£" & txtBriccaCost.Text & ")" & vbNewLine & "+" & "£" & txtBriccaOutput.Text & "/s")
            OwnedBricca = OwnedBricca + 1
            txtOwnedBricca.Text = OwnedBricca
            ' CalculateMPS reads the owned count from txtOwnedBricca, so it must run after that
            ' box is updated.
            CalculateMPS()

        End If
    End Sub

    ''' <summary>
    ''' Money per second is the sum of owned count times unit output for Bric-a-Brac, Home Media and
    ''' Clothing, each read from its boxes. For example, 3 shops at 2 plus 1 at 5 plus 0 of the
    ''' third gives 11. The result overwrites txtMoneyPerSecond, which the income timer adds each
    ''' tick. The False return value is ignored by every caller here.
    ''' </summary>
    Private Function CalculateMPS()
        Dim MoneyPerSecond As Long

        Dim BriccaNumber As Long = txtOwnedBricca.Text
        Dim BriccaUnitOut As Long = txtBriccaOutput.Text
        Dim totalBricca As Long = BriccaNumber * BriccaUnitOut

        Dim HMNumber As Long = txtHMOwned.Text
        Dim HMUnitOut As Long = txtMediaOutput.Text
        Dim totalHM As Long = HMNumber * HMUnitOut

        Dim ClothingNumber As Long = txtClothingOwned.Text
        Dim ClothingUnitOut As Long = txtClothingOut.Text
        Dim ClothingTotal As Long = ClothingNumber * ClothingUnitOut

        MoneyPerSecond = totalBricca + totalHM + ClothingTotal
        txtMoneyPerSecond.Text = MoneyPerSecond

        Return False

    End Function

    ''' <summary>
    ''' Saves on demand; SaveGame also reports success in the status strip.
    ''' </summary>
    Private Sub mnuSaveGame_Click(sender As Object, e As EventArgs) Handles mnuSaveGame.Click

        SaveGame()

    End Sub

    ''' <summary>
    ''' Reads the file SaveGame writes, at the same folder and name, and copies every SaveData
    ''' property back into its box. Button captions are then rebuilt and money per second is
    ''' recalculated.
    ''' </summary>
    Private Sub mnuLoadGame_Click(sender As Object, e As EventArgs) Handles mnuLoadGame.Click

        'Get the application data location
        Dim appDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Bluefin Studio\Charity Shop Clicker")

        'Ensure the directory exists
        If Not Directory.Exists(appDataPath) Then
            Directory.CreateDirectory(appDataPath)
        End If

        ' SaveGame writes to this same path, so the load menu finds whatever was saved last.
        Dim filePath As String = Path.Combine(appDataPath, "SaveData.xml")

        'Check if the file exists
        If File.Exists(filePath) Then
            Dim serializer As New XmlSerializer(GetType(SaveData))

            Using reader As New StreamReader(filePath)
                ' A truncated or malformed file makes Deserialize throw; it is reported and the game
                ' is left as it was.
                Dim data As SaveData
                Try
                    data = CType(serializer.Deserialize(reader), SaveData)
                Catch ex As InvalidOperationException
                    MsgBox("Error loading game data:" & ex.Message, vbOKOnly + vbCritical, "Error")
                    Exit Sub
                End Try

                ' SaveData holds only strings, so each value goes back into its box exactly as it
                ' was saved; the purchase handlers parse them again when they run.
                txtAvailableMoney.Text = data.AvailableMoney
                txtMoneyPerSecond.Text = data.MoneyPerSecond
                txtMoneyPerClick.Text = data.MoneyPerClick
                txtPRCost.Text = data.PRCost
                txtTGPCost.Text = data.TGPCost
                txtLRCost.Text = data.LRCost
                txtBriccaCost.Text = data.BriccaCost
                txtHMCost.Text = data.HMCost
                txtBriccaOutput.Text = data.BriccaOutput
                txtMediaOutput.Text = data.MediaOutput
                txtOwnedBricca.Text = data.BricOwned
                txtHMOwned.Text = data.MediaOwned
                txtClothingCost.Text = data.ClothingCost
                txtClothingOut.Text = data.ClothingOutput
                txtClothingOwned.Text = data.ClothingOwned
                txtDLCost.Text = data.DLCost

                ' The captions read the boxes filled above, so they must come after them, or they
                ' would show the old prices and outputs.
                btnBricca.Text = ("Bric-a-Brac" & vbNewLine & "(£" & txtBriccaCost.Text & ")" & vbNewLine & "+" & "£" & txtBriccaOutput.Text & "/s")
                btnHomeMedia.Text = ("Home Media" & vbNewLine & "(£" & txtHMCost.Text & ")" & vbNewLine & "+" & "£" & txtMediaOutput.Text & "/s")
                btnClothing.Text = ("Clothing" & vbNewLine & "(£" & txtClothingCost.Text & ")" & vbNewLine & "+" & "£" & txtClothingOut.Text & "/s")
                btnPRC.Text = ("PR Campaign" & vbNewLine & "(£" & txtPRCost.Text & ")")
                btnTheGoodPlates.Text = ("Good Plates" & vbNewLine & "(£" & txtTGPCost.Text & ")")
                btnLatestReleases.Text = ("Latest Releases" & vbNewLine & "(£" & txtLRCost.Text & ")")
                btnDesignerLabels.Text = ("Designer Labels" & vbNewLine & "(£" & txtDLCost.Text & ")")

            End Using
            tssMessages.Text = "Game data loaded successfully!"

            ' Recomputes money per second from the loaded counts and outputs, replacing the
            ' MoneyPerSecond value that was just read from the file.
            CalculateMPS()

        Else
            MsgBox("No saved data found.", vbOKOnly + vbExclamation, "Error")

        End If

    End Sub

    Private Sub mnuExitGame_Click(sender As Object, e As EventArgs) Handles mnuExitGame.Click

        Dim answer As MsgBoxResult

        ' Answering No leaves the game running with nothing saved.
        answer = MsgBox("Are you sure you want to exit?" + Environment.NewLine + Environment.NewLine + "Your progress will be saved automatically.", vbQuestion + vbYesNo, "Close Shop")

        If answer = MsgBoxResult.Yes Then

            ' The save must finish before Application.Exit closes the form whose boxes it reads.
            SaveGame()
            Application.Exit()

        End If

    End Sub

    ''' <summary>
    ''' Buys a PR Campaign, which raises the money per click by 1 and the price by 25%. It has no
    ''' effect on per-second income, so CalculateMPS is not called here.
    ''' </summary>
    Private Sub btnPRC_Click(sender As Object, e As EventArgs) Handles btnPRC.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim MoneyPerClick As Long = txtMoneyPerClick.Text
        Dim PRCost As Long = txtPRCost.Text

        If AvailableMoney < PRCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf PRCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - PRCost
            MoneyPerClick = MoneyPerClick + 1
            ' For example, a cost of 20 becomes 25.0 and is stored as 25, and 100 becomes 125.
            PRCost = CLng(FormatNumber(PRCost * 1.25, 0))

            txtAvailableMoney.Text = AvailableMoney
            txtMoneyPerClick.Text = MoneyPerClick
            txtPRCost.Text = PRCost

            btnPRC.Text = ("PR Campaign" & vbNewLine & "(£" & txtPRCost.Text & ")")

        End If

    End Sub

    ''' <summary>
    ''' Saves every time the timer fires. The interval is set again to 300000 ms, five minutes,
    ''' which is the same value frmMain_Load gives it.
    ''' </summary>
    Private Sub tmrAutoSave_Tick(sender As Object, e As EventArgs) Handles tmrAutoSave.Tick

        SaveGame()
        tmrAutoSave.Enabled = True
        tmrAutoSave.Interval = 300000

    End Sub

    ''' <summary>
    ''' Copies each game box into a SaveData object and writes it as XML to SaveData.xml in a fixed
    ''' folder under the user's application data, creating the folder on first use. The property
    ''' list matches the one the load menu reads back, so a box added to the game must be added in
    ''' both places to survive a save and load.
    ''' </summary>
    Private Function SaveGame()
        'Get the application data location
        Dim appDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Bluefin Studio\Charity Shop Clicker")

        'Ensure the directory exists
        If Not Directory.Exists(appDataPath) Then
            Directory.CreateDirectory(appDataPath)
        End If

        Dim filePath As String = Path.Combine(appDataPath, "SaveData.xml")

        'Create the save data object
        Dim data As New SaveData
        data.AvailableMoney = txtAvailableMoney.Text
        data.MoneyPerSecond = txtMoneyPerSecond.Text
        data.MoneyPerClick = txtMoneyPerClick.Text
        data.PRCost = txtPRCost.Text
        data.TGPCost = txtTGPCost.Text
        data.LRCost = txtLRCost.Text
        data.BriccaCost = txtBriccaCost.Text
        data.HMCost = txtHMCost.Text
        data.BriccaOutput = txtBriccaOutput.Text
        data.MediaOutput = txtMediaOutput.Text
        data.BricOwned = txtOwnedBricca.Text
        data.MediaOwned = txtHMOwned.Text
        data.ClothingCost = txtClothingCost.Text
        data.ClothingOutput = txtClothingOut.Text
        data.ClothingOwned = txtClothingOwned.Text
        data.DLCost = txtDLCost.Text

        'Serialize the data and save it to the file
        Dim serializer As New XmlSerializer(GetType(SaveData))
        ' StreamWriter replaces any earlier file at this path, so only the latest save is kept.
        Using writer As New StreamWriter(filePath)
            serializer.Serialize(writer, data)
        End Using

        tssMessages.Text = ("Game data saved successfully!")

        Return False

    End Function

    ''' <summary>
    ''' Blanks the status strip message each time it fires. With the 5000 ms interval, a message
    ''' such as "Game data saved successfully!" is gone within five seconds.
    ''' </summary>
    Private Sub tmrClearText_Tick(sender As Object, e As EventArgs) Handles tmrClearText.Tick

        tssMessages.Text = ""
        tmrClearText.Interval = 5000
        tmrClearText.Enabled = True

    End Sub

    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click

        MsgBox("Charity Shop Clicker v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build _
               & " (Alpha)" & Environment.NewLine & Environment.NewLine & "(C)2024-Present Jordan Pike", vbOKOnly, "About")

    End Sub

    ''' <summary>
    ''' Buys one Home Media shop in the same way as Bric-a-Brac: the price rises by 10% and the
    ''' owned count rises by 1. CalculateMPS then adds that shop's output to the income.
    ''' </summary>
    Private Sub btnHomeMedia_Click(sender As Object, e As EventArgs) Handles btnHomeMedia.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim HMCost As Long = txtHMCost.Text
        Dim OwnedHM As Long = txtHMOwned.Text

        If AvailableMoney < HMCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf HMCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - HMCost
            ' Rounded as for Bric-a-Brac, so 50 becomes 55.
            HMCost = CLng(FormatNumber(HMCost * 1.1, 0))

            txtAvailableMoney.Text = AvailableMoney
            txtHMCost.Text = HMCost
            btnHomeMedia.Text = ("Home Media" & vbNewLine & "(£" & txtHMCost.Text & ")" & vbNewLine & "+" & "£" & txtMediaOutput.Text & "/s")
            OwnedHM = OwnedHM + 1
            txtHMOwned.Text = OwnedHM
            CalculateMPS()

        End If

    End Sub

    ''' <summary>
    ''' Upgrades Bric-a-Brac. It raises the per-unit output of every owned shop by 10% and its own
    ''' price by 10%, rounded up.
    ''' </summary>
    Private Sub btnTheGoodPlates_Click(sender As Object, e As EventArgs) Handles btnTheGoodPlates.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim TGPCost As Long = txtTGPCost.Text
        Dim BriccaOutput As Long = txtBriccaOutput.Text


        If AvailableMoney < TGPCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf TGPCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - TGPCost
            ' The Double result is rounded back into the Long, so an output of 10 becomes 11.
            BriccaOutput = BriccaOutput * 1.1
            ' Ceiling always rounds up, so 11 becomes 12.1 and then 13, while 100 becomes exactly
            ' 110.
            TGPCost = Math.Ceiling(TGPCost * 1.1)

            txtAvailableMoney.Text = AvailableMoney
            txtTGPCost.Text = TGPCost
            txtBriccaOutput.Text = BriccaOutput

            btnTheGoodPlates.Text = ("Good Plates" & vbNewLine & "(£" & txtTGPCost.Text & ")")
            ' The Bric-a-Brac caption shows the output, so it is rebuilt here even though its
            ' price did not change.
            btnBricca.Text = ("Bric-a-Brac" & vbNewLine & "(£" & txtBriccaCost.Text & ")" & vbNewLine & "+" & "£" & txtBriccaOutput.Text & "/s")
            CalculateMPS()

        End If

    End Sub

    ''' <summary>
    ''' Upgrades Home Media output by 10% and the upgrade's own price by 10%, rounded the same way
    ''' as the Good Plates upgrade. It then refreshes the Home Media caption and the income.
    ''' </summary>
    Private Sub btnLatestReleases_Click(sender As Object, e As EventArgs) Handles btnLatestReleases.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim LRCost As Long = txtLRCost.Text
        Dim MediaOutput As Long = txtMediaOutput.Text


        If AvailableMoney < LRCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf LRCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - LRCost
            ' Rounded back to Long, so 20 becomes 22.
            MediaOutput = MediaOutput * 1.1
            LRCost = Math.Ceiling(LRCost * 1.1)

            txtAvailableMoney.Text = AvailableMoney
            txtLRCost.Text = LRCost
            txtMediaOutput.Text = MediaOutput

            btnLatestReleases.Text = ("Latest Releases" & vbNewLine & "(£" & txtLRCost.Text & ")")
            btnHomeMedia.Text = ("Home Media" & vbNewLine & "(£" & txtHMCost.Text & ")" & vbNewLine & "+" & "£" & txtMediaOutput.Text & "/s")
            CalculateMPS()

        End If

    End Sub

    ''' <summary>
    ''' Buys one Clothing shop in the same way as the other shops: the price rises by 10% and the
    ''' owned count rises by 1. CalculateMPS then updates the income.
    ''' </summary>
    Private Sub btnClothing_Click(sender As Object, e As EventArgs) Handles btnClothing.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim ClothingCost As Long = txtClothingCost.Text
        Dim OwnedClothing As Long = txtClothingOwned.Text

        If AvailableMoney < ClothingCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf ClothingCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - ClothingCost
            ClothingCost = CLng(FormatNumber(ClothingCost * 1.1, 0))

            txtAvailableMoney.Text = AvailableMoney
            txtClothingCost.Text = ClothingCost
            btnClothing.Text = ("Clothing" & vbNewLine & "(£" & txtClothingCost.Text & ")" & vbNewLine & "+" & "£" & txtClothingOut.Text & "/s")
            OwnedClothing = OwnedClothing + 1
            txtClothingOwned.Text = OwnedClothing
            CalculateMPS()

        End If

    End Sub

    ''' <summary>
    ''' Upgrades Clothing output by 10% and the upgrade's price by 10%, rounded up. The Clothing
    ''' caption and per-second income are then refreshed.
    ''' </summary>
    Private Sub btnDesignerLabels_Click(sender As Object, e As EventArgs) Handles btnDesignerLabels.Click

        Dim AvailableMoney As Long = txtAvailableMoney.Text
        Dim DLCost As Long = txtDLCost.Text
        Dim ClothingOutput As Long = txtClothingOut.Text


        If AvailableMoney < DLCost Then
            tssMessages.Text = ("You cannot afford that.")
            Exit Sub
        ElseIf DLCost = 0 Then
            MsgBox("This is not supposed to be free. Please restart the game." & Environment.NewLine & Environment.NewLine & "If the error persists, please consult the developer.", vbOKOnly + vbInformation, "Error")
            Exit Sub
        Else
            AvailableMoney = AvailableMoney - DLCost
            ' For example, an output of 30 becomes 33 and is then stored in the Long.
            ClothingOutput = ClothingOutput * 1.1
            DLCost = Math.Ceiling(DLCost * 1.1)

            txtAvailableMoney.Text = AvailableMoney
            txtDLCost.Text = DLCost
            txtClothingOut.Text = ClothingOutput

            btnDesignerLabels.Text = ("Designer Labels" & vbNewLine & "(£" & txtDLCost.Text & ")")
            btnClothing.Text = ("Clothing" & vbNewLine & "(£" & txtClothingCost.Text & ")" & vbNewLine & "+" & "£" & txtClothingOut.Text & "/s")
            CalculateMPS()

        End If

    End Sub

#Region "Functions"

    ''' <summary>
    ''' The shape of the XML save file: one string property per game box. XmlSerializer writes and
    ''' reads these public properties by name, so renaming one changes the element name in the file.
    ''' </summary>
    <Serializable>
    Public Class SaveData
        Public Property AvailableMoney As String
        Public Property MoneyPerSecond As String
        Public Property MoneyPerClick As String
        Public Property PRCost As String
        Public Property TGPCost As String
        Public Property LRCost As String
        Public Property BriccaCost As String
        Public Property HMCost As String
        Public Property BriccaOutput As String
        Public Property MediaOutput As String
        Public Property BricOwned As String
        Public Property MediaOwned As String
        Public Property ClothingCost As String
        Public Property ClothingOutput As String
        Public Property ClothingOwned As String
        Public Property DLCost As String
    End Class

#End Region

    ''' <summary>
    ''' Downloads a version string from the UpdateUrl setting, trims it and compares it with
    ''' currentVersion. If the downloaded version is newer and the user agrees, it opens the release
    ''' page. Network errors and text that is not a version all end in the one error message.
    ''' </summary>
    Public Async Function CheckForUpdates() As Task
        Dim answer As MsgBoxResult
        Dim latestVersion As String = ""
        ' The address comes from application settings, so it can change without changing this
        ' code.
        Dim url As String = My.Settings.UpdateUrl

        Try
            ' Download the latest version number
            Using httpClient As New HttpClient()
                latestVersion = Await httpClient.GetStringAsync(url)
                latestVersion = latestVersion.Trim()
            End Using

            ' The versions are compared as numbers, part by part, so 1.0.10 is newer than 1.0.9. Text
            ' that is not a version ends in the error message below.
            If New Version(currentVersion) < New Version(latestVersion) Then
                answer = MsgBox("Version " & latestVersion & " is available." & Environment.NewLine & Environment.NewLine & "Open the GitHub page?", vbInformation + vbYesNo, "Update Available")
                If answer = MsgBoxResult.Yes Then
                    Dim p_process As New Process()
                    ' With shell execute on, Windows opens the web address in the default browser
                    ' instead of treating it as a program to run.
                    p_process.StartInfo.UseShellExecute = True
                    p_process.StartInfo.FileName = "https://updates.example/charity-shop-clicker/releases/latest"
                    p_process.Start()
                    Exit Function
                End If
            End If

        Catch ex As Exception
            ' Any failure in the update check, from the download or from parsing a version, is
            ' only reported. The form stays open and the game goes on.
            MsgBox("Error checking for updates:" & ex.Message, vbOKOnly + vbCritical, "Error")
        End Try

    End Function

    ''' <summary>
    ''' Sets up the form before play: the shop image, the version label and all seven purchase
    ''' captions, built from the starting values in the boxes. It then starts the message-clearing
    ''' and auto-save timers. The update check runs last and is awaited, so the form is already
    ''' usable while the request is pending.
    ''' </summary>
    Private Async Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnCharityShop.BackgroundImage = My.Resources.CharityShopImage
        btnCharityShop.BackgroundImageLayout = ImageLayout.Stretch
        lblVersion.Text = "v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & " (Alpha)"
        ' The captions read the boxes' starting values, so the shown prices match what the
        ' purchase handlers will charge.
        btnBricca.Text = ("Bric-a-Brac" & vbNewLine & "(£" & txtBriccaCost.Text & ")" & vbNewLine & "+" & "£" & txtBriccaOutput.Text & "/s")
        btnHomeMedia.Text = ("Home Media" & vbNewLine & "(£" & txtHMCost.Text & ")" & vbNewLine & "+" & "£" & txtMediaOutput.Text & "/s")
        btnClothing.Text = ("Clothing" & vbNewLine & "(£" & txtClothingCost.Text & ")" & vbNewLine & "+" & "£" & txtClothingOut.Text & "/s")
        btnPRC.Text = ("PR Campaign" & vbNewLine & "(£" & txtPRCost.Text & ")")
        btnTheGoodPlates.Text = ("Good Plates" & vbNewLine & "(£" & txtTGPCost.Text & ")")
        btnLatestReleases.Text = ("Latest Releases" & vbNewLine & "(£" & txtLRCost.Text & ")")
        btnDesignerLabels.Text = ("Designer Labels" & vbNewLine & "(£" & txtDLCost.Text & ")")
        tmrClearText.Enabled = True
        tmrAutoSave.Enabled = True
        tmrAutoSave.Interval = 300000
        ' Awaiting inside an Async Sub hands control back to the form while the download runs, so
        ' a slow or failed check does not block the game.
        Await CheckForUpdates()
    End Sub
End Class
