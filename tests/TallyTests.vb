Imports CallaRix

''' <summary>
''' The tally window (木拾い/印刷) on the 3 / 4 / 2 design: 6 vertical bars of 6 cells (F4, 435 mm)
''' and 6 horizontal bars of 5 cells (F3, 340 mm), priced from tanka.csv.
''' </summary>
Public Class TallyTests
    Inherits UiTest

    Private Shared Function Tally(ed As Frmdtl) As FGrid
        ed.ButHiroi.PerformClick()
        Return Application.OpenForms.OfType(Of FGrid)().Single(Function(f) f.Visible)
    End Function

    Private Shared Function Rows(g As FGrid) As String()
        Return g.DataGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
    End Function

    <Fact>
    Public Sub Views_ShowPartsSummaryCuttingPlanAndPricesAgainAndAgain()
        InEditor(Sub(ed)
                     Dim g = Tally(ed)
                     Assert.Equal({"1|F4(20,20)  |435|6|550|3,300", "2|F3(20,20)  |340|6|450|2,700"}, Rows(g))
                     For Each pass In {1, 2}
                         g.ButBuzai.PerformClick()
                         Assert.Equal(12, g.DataGrid1.Rows.Count)
                         Assert.Equal({"1|縦|1-1-1|F4(20,20)  |435|550", "2|縦|1-3-1|F4(20,20)  |435|550"}, Rows(g).Take(2))
                         Assert.Equal("番号", g.DataGrid1.Columns(0).HeaderText)
                         Assert.Equal("総金額　6,000 円", g.Label2.Text)
                         g.Butsyukei.PerformClick()
                         Assert.Equal(2, g.DataGrid1.Rows.Count)
                         Assert.Equal("総金額　      6,000 円", g.Label2.Text)
                         ' Stock of 20 cells: four 5-cell pieces, then two and two 4-cell ones, then four.
                         g.ButKidori.PerformClick()
                         Assert.Equal({"1|2,000|19 F|4-4-4-4-|1|2,000", "2|2,000|17 F|4-4-3-3-|1|2,000", "3|2,000|15 F|3-3-3-3-|1|2,000"}, Rows(g))
                         Assert.Equal("木取り　総金額  6,000 円", g.Label2.Text)
                         g.ButTanka.PerformClick()
                         Assert.Equal(kakakuGL.Length, g.DataGrid1.Rows.Count)
                         Assert.Equal("550  円", g.DataGrid1.Rows(4).Cells(3).Value)
                     Next
                     g.ButClose.PerformClick()
                     Assert.NotSame(g, Tally(ed))
                 End Sub)
    End Sub

    <Fact>
    Public Sub HalfWidth_IsPricedFromTheHalfColumnAndTheOpenTallyFollows()
        InEditor(Sub(ed)
                     Dim g = Tally(ed)
                     Key(ed, Keys.Q)
                     Click(ed, Link(1, 1, 1, 2))
                     ed.ButHann.PerformClick()
                     Assert.Equal({"1|F4(20,20)  |435|5|550|2,750", "2|F3(20,20)  |340|6|450|2,700", "3|H4(20,20)  |435|1|275|275"}, Rows(g))
                     Assert.Equal({"総数　　　　  11 丁", "総数　半割り  1 丁", "総金額　      5,725 円"}, {g.Label1.Text, g.Label5.Text, g.Label2.Text})
                     ' A half-width stock costs half a whole one.
                     g.ButKidori.PerformClick()
                     Assert.Equal("4|1,000|4 H|4-|1|1,000", Rows(g).Last())
                 End Sub)
    End Sub

    <Fact>
    Public Sub CuttingPlan_GivesALongPieceItsOwnStockAndClosesANearlyFullOne()
        LoadData()
        Dim pieces = {0, 22, 9, 9, 3}.Select(Function(cells) New mapM With {.MasuSu = cells, .nagasaKey = cells, .yobiStr = "F"}).ToArray()
        pieces(0).yobiStr = ""
        Dim count As Integer
        Using g As New FGrid
            Dim plan = g.subKidori(pieces, "F", count)
            Assert.Equal(3, plan(0).ichiToshiNum)
            ' 22 cells fill a stock of 20 alone; two pieces of 9 leave 2 cells, so the 3 opens a new stock.
            Assert.Equal({"22-", "8-8-", "2-"}, plan.Skip(1).Select(Function(p) p.KnarabiID))
            Assert.Equal({9, 1, 0}, plan.Skip(1).Select(Function(p) p.ichiDepth))
        End Using
    End Sub

    <Fact>
    Public Sub Outputs_WriteTheCsvToTheDesktopAndAPictureOfTheGrid()
        Dim desktop = Work & "Desktop"
        Directory.CreateDirectory(desktop)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
        Dim shot = Work & "tally_k.jpg"
        File.Delete(shot)
        InEditor(Sub(ed)
                     Dim g = Tally(ed)
                     g.ButCSV.PerformClick()
                     Dim lines = File.ReadAllLines(Path.Combine(desktop, "9de10out.csv"))
                     Assert.Equal(19, lines.Length)
                     Assert.Equal("1, 1面縦1列,F,4,20,20,435,縦,550,", lines(1))
                     Assert.Equal({"1,F,4,20,20,435,6,3300", "2,F,3,20,20,340,6,2700", ",,,,合計,12"}, lines.Skip(16))
                     ' As for a user, the window is drawn again where the CSV's message stood.
                     For wait = 1 To 10
                         Threading.Thread.Sleep(50)
                         Application.DoEvents()
                     Next

                     Answer(shot)
                     g.ButShot.PerformClick()
                     Dim cell = g.DataGrid1.GetCellDisplayRectangle(1, 0, False)
                     Using pic As New Bitmap(shot)
                         ' The white of the grid's first cell, not the panel's own colour.
                         Dim c = pic.GetPixel(g.DataGrid1.Left + cell.Right - 4, g.DataGrid1.Top + cell.Top + 4)
                         Assert.All({c.R, c.G, c.B}, Sub(v) Assert.InRange(v, 220, 255))
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub Print_PreviewPrintAndPrintDialog_PrintTheTallyToThePrinterStandIn()
        Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        InEditor(Sub(ed)
                     Dim g = Tally(ed)
                     Dim closePreview As Printing.PrintEventHandler = Sub() Answer("PrintPreviewDialog")
                     AddHandler g.PrintDocument1.EndPrint, closePreview
                     Dim previewed = NextPdf(pdfs, Sub() g.ButPreview.PerformClick())
                     RemoveHandler g.PrintDocument1.EndPrint, closePreview
                     Assert.Null(previewed)
                     ' The page was laid out: the summary and then the cutting plan were computed.
                     Assert.Equal(3, g.DataGrid1.Rows.Count)

                     Dim printed = NextPdf(pdfs, Sub() g.ButPrt.PerformClick())
                     Assert.Contains("呼び名 : F4(20,20)", printed)
                     Assert.Contains("6,000 円", printed)
                     ' Text and lines are laid out in the same unit, so a cutting-plan line keeps its
                     ' 額計 at the right end.
                     Assert.Contains("額計： 2,000円", printed)
                     Answer("OK")
                     Assert.Contains("呼び名 : F3(20,20)", NextPdf(pdfs, Sub() g.ButPrtSet.PerformClick()))
                     AddHandler g.PrintDocument1.EndPrint, closePreview
                     Assert.Null(NextPdf(pdfs, Sub() g.ButPreview.PerformClick()))
                     RemoveHandler g.PrintDocument1.EndPrint, closePreview

                     g.ChkGraph.Checked = True
                     Dim drawing = NextPdf(pdfs, Sub() g.ButPrt.PerformClick())
                     Assert.Contains("全体寸法", drawing)
                     ' The caption "←　側面図　↓上面図　↑正面図", which pdftotext breaks into lines.
                     Assert.All({"側面図", "上面図", "正面図"}, Sub(w) Assert.Contains(w, drawing))
                 End Sub)
    End Sub

    <Fact>
    Public Sub OwnerData_SavesAClearedCellIntoTheSettingsAndKeepsTheRowsInPlace()
        Dim defs = Work & "kude.def"
        InEditor(Sub(ed)
                     File.Copy(Src & "kude.def", defs, True)
                     fileDefG = defs
                     ed.CommentIn()
                     Dim g = Application.OpenForms.OfType(Of FGrid)().Single(Function(f) f.Visible)
                     ' Delete on a selected row leaves it, as the keys are saved by their rows.
                     g.DataGV2.CurrentCell = g.DataGV2.Item(0, 1)
                     g.DataGV2.Rows(1).Selected = True
                     GetType(DataGridView).GetMethod("ProcessDeleteKey", Hidden).Invoke(g.DataGV2, {Keys.Delete})
                     g.DataGV2.Item(1, 4).Value = DBNull.Value
                     g.chkToroku.Checked = True
                     g.ButcClose.PerformClick()
                     ' Mono keeps the window while the editor is modal.
                     g.Dispose()
                     Dim lines = File.ReadAllLines(defs)
                     Assert.Equal(File.ReadAllLines(Src & "kude.def").Length, lines.Length)
                     Assert.Equal({"#Own,サンプル工務店,所有者", "#Fax,,ファックス番号"}, {lines(1), lines(4)})
                 End Sub)
    End Sub

    ''' <summary>
    ''' Runs print and gives the text of the PDF that the printer stand-in writes for it, or Nothing
    ''' when none comes within a few seconds.
    ''' </summary>
    Private Shared Function NextPdf(folder As String, print As Action) As String
        Dim start = Date.Now
        print()
        For wait = 1 To 40
            Threading.Thread.Sleep(250)
            Dim made = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").FirstOrDefault(Function(f) File.GetLastWriteTime(f) > start), Nothing)
            If made IsNot Nothing AndAlso New FileInfo(made).Length > 0 Then
                Threading.Thread.Sleep(500)
                Using p = Process.Start(New ProcessStartInfo("pdftotext", $"""{made}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Return p.StandardOutput.ReadToEnd()
                End Using
            End If
        Next
        Return Nothing
    End Function
End Class
