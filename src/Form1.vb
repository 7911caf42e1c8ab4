' Shows a cryptocurrency portfolio in a grid by joining live prices with holdings kept in
' coins.ini beside the executable. On load the INI is read, the menu check is restored and a
' refresh runs. Each refresh reloads the INI, blocks while a JSON price list is fetched from the
' PriceApiUrl app setting, and rebuilds the "Values" table and totals. The refresh button and each
' timer tick rerun it, while a grid right-click points the chart menu item at that row's coin
' symbol.
Imports System.Net.Http
Imports System.Web.Script.Serialization

Public Class Form1
    Public iniFile As MadMilkman.Ini.IniFile
    Public iniPath As String = Application.StartupPath & "\coins.ini"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' !!! TLS 1.2 !!!
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        LoadINI()
        ' LoadINI always creates this key, so this check only guards against a key it did not
        ' write.
        If Not IsNothing(iniFile.Sections("Options").Keys("OnlyShowOwned")) Then
            ' The value is stored as text, so only the exact string "True" checks the item;
            ' "False" or anything else unchecks it.
            If iniFile.Sections("Options").Keys("OnlyShowOwned").Value = "True" Then
                OnlyShowCoinTypesThatIOwnToolStripMenuItem.CheckState = CheckState.Checked
            Else
                OnlyShowCoinTypesThatIOwnToolStripMenuItem.CheckState = CheckState.Unchecked
            End If
        End If
        ' The refresh handler is called directly, so the startup load does the same work as a
        ' button click.
        btnRefresh_Click(btnRefresh, e)

        VersionToolStripMenuItem.Text = "Version " & Application.ProductVersion

    End Sub
    ''' <summary>
    ''' Each call builds a new IniFile, so edits made to coins.ini since the last call are picked up
    ''' and earlier in-memory changes are dropped.
    ''' </summary>
    Sub LoadINI()
        Dim options As New MadMilkman.Ini.IniOptions
        iniFile = New MadMilkman.Ini.IniFile(options)

        If System.IO.File.Exists(iniPath) Then
            iniFile.Load(iniPath)
        Else
            ' Cancel closes the program. OK writes a starter file with one coin in both Purchases
            ' and Coins.
            If MsgBox("Coins.ini is not found or could not be accessed. Click OK to create a new one, or Cancel to exit.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim sCoins As MadMilkman.Ini.IniSection = iniFile.Sections.Add("Purchases")
                iniFile.Sections("Purchases").Keys.Add("BTC")
                iniFile.Sections("Purchases").Keys("BTC").Value = "100"
                sCoins.TrailingComment.Text = ""

                sCoins = iniFile.Sections.Add("Coins")
                iniFile.Sections("Coins").Keys.Add("BTC")
                iniFile.Sections("Coins").Keys("BTC").Value = "0.00239151"
                sCoins.TrailingComment.Text = ""

                iniFile.Save(iniPath)
            Else
                Application.Exit()
                End
            End If
        End If
        ' A missing Options section or key is only added in memory, defaulting to "True". It is
        ' saved to disk only when the menu item is toggled.
        If IsNothing(iniFile.Sections("Options")) Then
            iniFile.Sections.Add("Options")
            iniFile.Sections("Options").Keys.Add("OnlyShowOwned")
            iniFile.Sections("Options").Keys("OnlyShowOwned").Value = "True"
        Else
            If IsNothing(iniFile.Sections("Options").Keys("OnlyShowOwned")) Then
                iniFile.Sections("Options").Keys.Add("OnlyShowOwned")
                iniFile.Sections("Options").Keys("OnlyShowOwned").Value = "True"
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim totInvested As Decimal = 0
        Dim totValue As Decimal = 0
        Dim totProfit As Decimal = 0
        LoadINI()
        ' Rows are cleared before the fetch, so a failed request leaves the grid empty while the
        ' label and title keep their previous totals.
        DataSet1.Tables("Values").Rows.Clear()

        Dim value
        Try
            Using client = New HttpClient()

                Dim response = client.GetAsync(Configuration.ConfigurationManager.AppSettings("PriceApiUrl"))

                ' This blocks the UI thread until the response arrives.
                response.Wait() ' force a wait for the request to come through (if tls is required, have to force 1.2 at start of program)

                Dim result = response.Result.Content.ReadAsStringAsync().Result

                Dim jsonSerializer As New JavaScriptSerializer
                ' Deserializing to Object gives arrays and dictionaries. The loop below reads each
                ' item late-bound by its "buy" and "spotRate" keys.
                value = jsonSerializer.Deserialize(Of Object)(result)
            End Using
        Catch
            MsgBox("There was an error accessing the API at " & Configuration.ConfigurationManager.AppSettings("PriceApiUrl") & vbNewLine & "Please visit the API website to make sure it is working, and check your firewall to make sure this application can access the internet.")
            Exit Sub
        End Try

        For Each itm In value

            ' The symbol is upper-cased so it matches the INI key names; a coin with no Coins
            ' entry counts as not owned.
            If Not IsNothing(iniFile.Sections("Coins").Keys(itm("buy").ToUpper)) Then
                Dim amountOwned As Double = iniFile.Sections("Coins").Keys(itm("buy").ToUpper).Value
                ' For example, 2 coins at a spotRate of 1500 give a totAmt of 3000. With 1000
                ' invested, profit is 2000.
                Dim totAmt = amountOwned * itm("spotRate").ToString
                If Not IsNothing(iniFile.Sections("Purchases").Keys(itm("buy").ToUpper)) Then
                    Dim moneyInvested As Double = iniFile.Sections("Purchases").Keys(itm("buy").ToUpper).Value
                    Dim profit = totAmt - moneyInvested
                    ' Value is rounded to two decimals and profit to a whole number. Only coins
                    ' with a Purchases entry add to the invested and profit totals.
                    DataSet1.Tables("Values").Rows.Add(itm("buy").ToUpper, itm("spotRate").ToString, amountOwned, Math.Round(totAmt, 2), moneyInvested, Math.Round(profit))
                    totInvested += moneyInvested
                    totProfit += profit
                Else
                    DataSet1.Tables("Values").Rows.Add(itm("buy").ToUpper, itm("spotRate").ToString, amountOwned, Math.Round(totAmt, 2))
                End If
                ' Held coins add to the total value whether or not a purchase amount exists.
                totValue += totAmt
            Else
                ' Unowned coins appear, with only symbol and rate, just when the menu option is
                ' unchecked.
                If Not OnlyShowCoinTypesThatIOwnToolStripMenuItem.Checked Then DataSet1.Tables("Values").Rows.Add(itm("buy").ToUpper, itm("spotRate").ToString)
            End If
        Next
        Label1.Text = "Total Invested: $" & Math.Round(totInvested, 2) & ", Current Value: $" & Math.Round(totValue, 2) & ", Profit: $" & Math.Round(totProfit, 2)
        Me.Text = "($" & Math.Round(totValue, 2) & ") Crypto Values AUD"
    End Sub


    Private Sub OnlyShowCoinTypesThatIOwnToolStripMenuItem_Click(sender As ToolStripMenuItem, e As EventArgs) Handles OnlyShowCoinTypesThatIOwnToolStripMenuItem.Click
        sender.Checked = Not sender.Checked
        ' The Boolean is stored as "True" or "False", matching the comparison made at load.
        iniFile.Sections("Options").Keys("OnlyShowOwned").Value = sender.Checked
        iniFile.Save(iniPath)
    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        Process.Start("http://coin-values.example/crypto/")
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' The INI opens in its associated program, and edits take effect at the next refresh
        ' because refresh reloads the file.
        Process.Start(iniPath)
    End Sub

    Private Sub ViewChartsToolStripMenuItem_MouseUp(sender As Object, e As MouseEventArgs) Handles ViewChartsToolStripMenuItem.MouseUp
        ' The tag holds the symbol from the right-clicked row's first cell.
        Process.Start("https://www.coinspot.com.au/chart/" & sender.tag)
    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If e.Button = MouseButtons.Right Then
            Dim rowIndex = DataGridView1.HitTest(e.Location.X, e.Location.Y).RowIndex
            ' HitTest gives a negative row index when the click misses every row.
            If rowIndex < 0 Then Exit Sub
            DataGridView1.Rows(rowIndex).Selected = True
            ViewChartsToolStripMenuItem.Text = DataGridView1.Rows(rowIndex).Cells(0).Value & " charts"
            ViewChartsToolStripMenuItem.Tag = DataGridView1.Rows(rowIndex).Cells(0).Value
            ContextMenuStrip1.Show(DataGridView1, e.Location)
        End If
    End Sub

    Private Sub btnTimer_Click(sender As Object, e As EventArgs) Handles btnTimer.Click
        ' The darker button colour shows that the timer is running and each tick refreshes.
        Timer1.Enabled = Not Timer1.Enabled
        If Timer1.Enabled Then
            btnTimer.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
        Else
            btnTimer.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        btnRefresh_Click(btnRefresh, e)
    End Sub
End Class
