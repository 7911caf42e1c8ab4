<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test shows Form1 on a coins.ini that it wrote, against the stand-in price server serving
' prices that it chose, on the port of the PriceApiUrl setting in App.config.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random temporary
    ''' folder, which Dispose deletes with everything in it.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly iniPath As String = IO.Path.Combine(folder, "coins.ini")
    Private ReadOnly pricesPath As String = IO.Path.Combine(folder, "prices.txt")
    Private server As Process
    Private form As Form1
    Private messageText As String

    ''' <summary>
    ''' Uses vbLf line endings; one test compares the file to this text exactly, to prove that the
    ''' form left it untouched.
    ''' </summary>
    Private Const Owned As String = "[Purchases]" & vbLf & "BTC=100" & vbLf & "[Coins]" & vbLf & "BTC=0.00239151" & vbLf & "ETH=2" & vbLf

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Server stays Nothing in tests that never call ShowForm, and has already exited where a
        ' test killed it.
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        form?.Dispose()
        IO.Directory.Delete(folder, True)
    End Sub

    ' Starts the stand-in price server on the prices given, then shows Form1 on iniPath.
    Private Sub ShowForm(prices As String)
        IO.File.WriteAllText(pricesPath, prices)
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PriceServer.exe")
        Dim port = New Uri(Configuration.ConfigurationManager.AppSettings("PriceApiUrl")).Port
        server = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {port} ""{pricesPath}""") With {.UseShellExecute = False})
        ' Polls up to 100 times, 100 ms apart (about 10 seconds), until a TCP connection succeeds;
        ' if none ever does, the loop ends quietly and the form is shown anyway.
        For i = 1 To 100
            Try
                Using New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The assertions right after Show find the grid already filled, so the form reads
        ' coins.ini and the prices while it is being shown; iniPath must therefore be set before
        ' Show.
        form = New Form1()
        form.iniPath = iniPath
        form.Show()
    End Sub

    ' Answers the next message box and keeps its text.
    Private Sub AnswerMessageBox(answer As DialogResult)
        ' A WinForms timer ticks on the UI thread, which a modal message box keeps pumping, so
        ' this must be started before the call that opens the box. The box is found by its type
        ' name and its text through a private field, so this depends on the WinForms
        ' implementation in use.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                timer.Stop()
                messageText = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                ' Setting DialogResult on a modal form closes it and returns that result to the
                ' caller.
                box.DialogResult = answer
            End Sub
        timer.Start()
    End Sub

    ' The grid's rows as they are shown, cells joined by "|".
    Private Function Rows() As String()
        ' FormattedValue gives empty cells as "", so a coin with no purchase ends in "||".
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(
            Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))).ToArray()
    End Function

    <Fact>
    Public Sub RefreshShowsOwnedCoinsAndTotalsAndPicksUpChanges()
        ' Worked values: BTC 50000 × 0.00239151 = 119.5755, shown as 119.58 with profit 19.5755
        ' shown as 20; the total 119.5755 + 6001 = 6120.5755 gives 6120.58. DOGE has a price but
        ' no holding, so it is left out.
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000" & vbLf & "eth=3000.5" & vbLf & "doge=0.2")
        ' Only BTC has a Purchases entry: its profit is rounded to dollars in the row, not in the label.
        Assert.Equal({"BTC|50000|0.00239151|119.58|100|20", "ETH|3000.5|2|6001||"}, Rows())
        Assert.Equal("Total Invested: $100, Current Value: $6120.58, Profit: $19.58", form.Label1.Text)
        Assert.Equal("($6120.58) Crypto Values AUD", form.Text)

        ' The server rereads the prices file on every request, so changing both files while the
        ' form is open is enough. After the refresh, 60000 × 0.00239151 = 143.4906 and DOGE is
        ' 1000 × 0.2 = 200, so the total is 143.4906 + 6001 + 200 = 6344.4906.
        IO.File.WriteAllText(iniPath, Owned & "DOGE=1000" & vbLf)
        IO.File.WriteAllText(pricesPath, "btc=60000" & vbLf & "eth=3000.5" & vbLf & "doge=0.2")
        form.btnRefresh.PerformClick()
        Assert.Equal({"BTC|60000|0.00239151|143.49|100|43", "ETH|3000.5|2|6001||", "DOGE|0.2|1000|200||"}, Rows())
        Assert.Equal("Total Invested: $100, Current Value: $6344.49, Profit: $43.49", form.Label1.Text)
    End Sub

    <Fact>
    Public Sub OnlyShowOwnedAppliesTheSavedValueAndEachClickSavesIt()
        ' The leading comment line checks that saving the option keeps the rest of the file.
        IO.File.WriteAllText(iniPath, "; my coins" & vbLf & Owned & "[Options]" & vbLf & "OnlyShowOwned=False" & vbLf)
        ShowForm("btc=50000" & vbLf & "doge=0.2")
        Assert.False(form.OnlyShowCoinTypesThatIOwnToolStripMenuItem.Checked)
        ' With OnlyShowOwned off, DOGE is listed with only its price.
        Assert.Equal({"BTC|50000|0.00239151|119.58|100|20", "DOGE|0.2||||"}, Rows())

        form.OnlyShowCoinTypesThatIOwnToolStripMenuItem.PerformClick()
        Assert.True(form.OnlyShowCoinTypesThatIOwnToolStripMenuItem.Checked)
        Dim saved = IO.File.ReadAllText(iniPath)
        ' The pattern allows spaces around "=" because the writer may pad it.
        Assert.Matches("OnlyShowOwned *= *True", saved)
        Assert.Contains("; my coins", saved)
        form.btnRefresh.PerformClick()
        Assert.Equal({"BTC|50000|0.00239151|119.58|100|20"}, Rows())
    End Sub

    <Fact>
    Public Sub MissingOptionsMeanOnlyOwnedAndReachTheFileOnlyOnClick()
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000" & vbLf & "doge=0.2")
        Assert.True(form.OnlyShowCoinTypesThatIOwnToolStripMenuItem.Checked)
        Assert.Equal({"BTC|50000|0.00239151|119.58|100|20"}, Rows())
        ' Leaving the option out means only owned coins are shown, and nothing is written until
        ' the menu item is clicked.
        Assert.Equal(Owned, IO.File.ReadAllText(iniPath))

        form.OnlyShowCoinTypesThatIOwnToolStripMenuItem.PerformClick()
        Assert.Matches("\[Options\]\s*OnlyShowOwned *= *False", IO.File.ReadAllText(iniPath))
    End Sub

    <Fact>
    Public Sub FirstRunAnsweredOkWritesCoinsIniAndShowsBtc()
        ' No coins.ini is written here, so the prompt appears during ShowForm; the answering timer
        ' must already be running.
        AnswerMessageBox(DialogResult.OK)
        ShowForm("btc=50000")
        Assert.StartsWith("Coins.ini is not found", messageText)
        Assert.Matches("\[Purchases\]\s*BTC *= *100\s*\[Coins\]\s*BTC *= *0.00239151", IO.File.ReadAllText(iniPath))
        Assert.Equal({"BTC|50000|0.00239151|119.58|100|20"}, Rows())
    End Sub

    <Fact>
    Public Sub FirstRunCancelledEndsTheProgramWithoutAnError()
        ' The program runs on its own, with no coins.ini next to it; xdotool presses Escape on its prompt.
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CryptoMarket.exe")
        ' The program runs in its own process, so its exit can be awaited, and its output is
        ' captured to look for an exception. xdotool's --sync waits until a window titled exactly
        ' CryptoMarket is visible before it sends Escape.
        Using program = Process.Start(New ProcessStartInfo("mono", $"""{exe}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Process.Start("xdotool", "search --sync --onlyvisible --name ^CryptoMarket$ key Escape").WaitForExit(20000)
            Assert.True(program.WaitForExit(20000))
            Assert.DoesNotContain("Exception", program.StandardOutput.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub TimerButtonTogglesTheTimerWhoseTickRefreshes()
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000")
        form.btnTimer.PerformClick()
        Assert.True(form.Timer1.Enabled)
        ' 300000 ms is five minutes.
        Assert.Equal(300000, form.Timer1.Interval)
        Assert.Equal(Color.FromKnownColor(KnownColor.ControlDark), form.btnTimer.BackColor)

        ' A short interval here, so that the test need not wait five minutes for a tick.
        form.Timer1.Interval = 100
        IO.File.WriteAllText(pricesPath, "btc=60000")
        Dim stopwatch = Diagnostics.Stopwatch.StartNew()
        ' DoEvents lets the timer tick and the refresh run. The loop stops as soon as the first
        ' row no longer shows the old price, or after 5 seconds.
        While Rows()(0).StartsWith("BTC|50000") AndAlso stopwatch.ElapsedMilliseconds < 5000
            Application.DoEvents()
        End While
        Assert.Equal({"BTC|60000|0.00239151|143.49|100|43"}, Rows())

        form.btnTimer.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal(Color.FromKnownColor(KnownColor.Control), form.btnTimer.BackColor)
    End Sub

    <Fact>
    Public Sub RightClickOnARowOffersItsCharts()
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000" & vbLf & "eth=3000")
        ' Column 0, row 1 is the ETH row, because BTC comes first.
        Dim cell = form.DataGridView1.GetCellDisplayRectangle(0, 1, False)
        ' OnMouseClick is protected, so it is invoked through reflection to simulate a right click
        ' 5 pixels inside that cell.
        Dim onMouseClick = GetType(DataGridView).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onMouseClick.Invoke(form.DataGridView1, {New MouseEventArgs(MouseButtons.Right, 1, cell.X + 5, cell.Y + 5, 0)})
        Assert.True(form.DataGridView1.Rows(1).Selected)
        Assert.True(form.ContextMenuStrip1.Visible)
        Assert.Equal("ETH charts", form.ViewChartsToolStripMenuItem.Text)
        Assert.Equal("ETH", form.ViewChartsToolStripMenuItem.Tag)
        ' Closes the menu so that it does not stay open after the test.
        form.ContextMenuStrip1.Close()
    End Sub

    <Fact>
    Public Sub VersionMenuReadsTheAssemblyVersion()
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000")
        Assert.Equal("Version 1.0.0.0", form.VersionToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub PriceApiDownShowsTheAddressAndEmptiesTheGrid()
        IO.File.WriteAllText(iniPath, Owned)
        ShowForm("btc=50000")
        Dim totals = form.Label1.Text
        ' Waiting for the exit makes sure that the refresh finds nothing listening.
        server.Kill()
        server.WaitForExit()
        AnswerMessageBox(DialogResult.OK)
        form.btnRefresh.PerformClick()
        Assert.Contains("http://127.0.0.1:18081/api/prices/AUD/", messageText)
        Assert.Empty(Rows())
        ' The totals label keeps its earlier text while the grid is emptied.
        Assert.Equal(totals, form.Label1.Text)
    End Sub
End Class
