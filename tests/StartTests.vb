Imports CallaRix

Public Class StartTests
    Inherits UiTest

    <Fact>
    Public Sub Start_ReadsTheShippedSettingsAndPriceFile()
        LoadData()
        Assert.True(defsGL.defOK)
        Assert.Equal("tanka.csv", defsGL.tankaFL)
        ' The price rows run without a gap from 0 to the longest piece that the size limits allow.
        Assert.Equal(CInt(defsGL.MaxHaba \ defsGL.RcellHaba), kakakuGL.Length - 1)
        Assert.All(kakakuGL, Sub(t) Assert.Equal(Array.IndexOf(kakakuGL, t), t.Celsu))
        ' Rows numbered from 1 keep the last one.
        File.WriteAllLines(Work & "from1.csv", {"f,1,100,50", "f,2,200,100", "e,end"})
        subLoadTanka(Work & "from1.csv")
        Assert.Equal(200, kakakuGL(2).kakakuF)
        Dim top As New FormTop
        top.Show()
        Assert.Equal(CDec(defsGL.tobiT), top.NuUpDT.Value)
    End Sub

    <Fact>
    Public Sub TimedMessage_ShowsItsTextAndClosesByItself()
        ShowsAndCloses()
        ' Once a modal window holds the keyboard focus, as the editor does when clicked.
        InEditor(Sub(ed)
                     Run("xdotool", $"windowfocus --sync {ed.Handle}")
                     Application.DoEvents()
                     ShowsAndCloses()
                 End Sub)
    End Sub

    Private Sub ShowsAndCloses()
        Dim seen As String = Nothing
        Dim watching = True
        Dim watcher As New Threading.Thread(
            Sub()
                While watching
                    Try
                        Dim m = Application.OpenForms.OfType(Of FrmMSG)().FirstOrDefault()
                        If m IsNot Nothing Then seen = m.labmsg.Text
                    Catch ex As InvalidOperationException
                    End Try
                End While
            End Sub)
        watcher.Start()
        Dim clock = Stopwatch.StartNew()
        subDelay(1, 2, "テスト")
        watching = False
        watcher.Join()
        Assert.Equal("テスト", seen)
        Assert.InRange(clock.Elapsed.TotalSeconds, 1, 5)
        Assert.Empty(Application.OpenForms.OfType(Of FrmMSG)())
    End Sub

    ''' <summary>
    ''' Runs the program on a folder without one of its files: it says so in a message titled
    ''' caption, and when that is closed it quits without opening the main window.
    ''' </summary>
    <Theory>
    <InlineData("", "CallaRix")>
    <InlineData("kude.def", "error")>
    Public Sub Start_WithoutAFile_SaysSoAndQuits(given As String, caption As String)
        Dim folder = Path.Combine(Work, "start" & given) & "/"
        Directory.CreateDirectory(folder)
        If given <> "" Then File.Copy(Src & given, folder & given, True)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CallaRix.exe")
        Using app = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" ""{folder}""") With {.UseShellExecute = False})
            Dim window = Run("timeout", $"20 xdotool search --sync --name ^{caption}$").Split().First()
            Run("xdotool", $"key --window {window} Return")
            Assert.True(app.WaitForExit(20000))
            Assert.Equal(0, app.ExitCode)
        End Using
    End Sub

    Private Function Run(cmd As String, args As String) As String
        Using p = Process.Start(New ProcessStartInfo(cmd, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Return output.Trim()
        End Using
    End Function

    <Fact>
    Public Sub Close_EndsTheMainWindowAndLeavesNoEditorToTheFinalizer()
        Dim top = InEditor(Sub(opened)
                           End Sub)
        Dim ed = EditorOf(top)
        top.ButClose.PerformClick()
        Assert.True(top.IsDisposed)
        Assert.True(ed.IsDisposed)
    End Sub
End Class
