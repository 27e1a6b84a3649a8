''' <summary>
''' A Windows form with two roles, chosen by intMode. In mode 1 it computes, shows and prints the
''' lumber take-off of the current plan. The first view lists every piece. The second totals the
''' pieces by kind. The third packs the pieces into stock lengths and groups identical packings. In
''' mode 0 it edits the owner details and a comment held in a settings file. Every result view
''' rebuilds the shared table dt3, zeroes FkeiG, HkeiG and kKeiG, and leaves text lines in prLineG.
''' The print handler copies prLineG, so what it prints depends on the last view, unless it reruns
''' the views itself.
''' </summary>
Public Class FGrid
    Friend mppGr() As mapM
    Friend defGr() As defsM
    Friend zentaiGr As zentaiM
    Friend kihonSqr() As drawSQM
    ''' <summary>
    ''' Selects the form's role. 1 shows the take-off results and printing, and 0 shows the
    ''' owner-information editor. In mode 2 the print, preview and printer buttons save the
    ''' settings, cancel, or unlock the settings grid. Load lays out only modes 0 and 1.
    ''' </summary>
    Friend intMode As Integer
    ''' <summary>
    ''' Cut-pattern groups from the last clkKidori run, for full-width (F) and half-width (H)
    ''' pieces. Index 0 is a header whose ichiToshiNum is the group count.
    ''' </summary>
    Friend kidoriFr() As mapM
    Friend kidoriHr() As mapM

    ''' <summary>
    ''' Print lines from the last sDataSet2 or sDataSet3 call, with the line count as text at index
    ''' 0. PrintPage copies them after its header lines, so it prints whatever view filled them
    ''' last.
    ''' </summary>
    Private prLineG(1000) As String
    ''' <summary>
    ''' Running totals of F pieces, H pieces and amount from the last view. The fill routines add to
    ''' them ByRef, so each view zeroes them first.
    ''' </summary>
    Private FkeiG As Integer
    Private HkeiG As Integer
    Private kKeiG As Integer
    ''' <summary>
    ''' One table reused by every result view. Each subSetdg routine drops and rebuilds its columns
    ''' before rows are added.
    ''' </summary>
    Dim dt3 As New DataTable("DataTable1")
    ''' <summary>
    ''' Backs the owner-information grid DataGV2.
    ''' </summary>
    Dim dt4 As New DataTable("DataTable2")

    Private itemMx As Integer = 6

    ''' <summary>
    ''' Per-kind summary of onePGL made by clkSyukei. sData reads it right after calling clkSyukei
    ''' again.
    ''' </summary>
    Private kubetuGr() As mapM
    ''' <summary>
    ''' Row index in dt4 of each of the seven keys, #Title through #Mail in that order. gridDataInn2
    ''' writes these indices and savedefes reads them.
    ''' </summary>
    Dim dvl(6) As Integer

    Friend drawrectP() As Rectangle '選択された矩形
    Friend drawrect2P() As Rectangle '選択された矩形
    ''' <summary>
    ''' Page scale and offsets, filled in at the start of each PrintPage call and passed to the
    ''' drawing routines.
    ''' </summary>
    Private prtPlot As pictSet

    Private Sub FGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If intMode = 1 Then
            Me.Text = "部材拾い"
            DataGrid1.BackgroundColor = Color.Pink
            Dim Tips As New ToolTip
            Tips.ShowAlways = True
            Panel1.Visible = False
            Panel2.Visible = True
            GrpB1.Location = New Point(3, 330)
            Panel2.Location = New Point(2, 2)
            Panel2.Size = New Size(462, 200)
            ' Chknara starts checked, and clkSyukei below checks ChkList1. This enables 印刷 at
            ' once, and PrintPage takes its combined summary-and-cut-plan branch.
            Chknara.Checked = True

            Tips.SetToolTip(ButPrtSet, " プリンタを指定して印刷 ")
            Tips.SetToolTip(ButPrt, " 既定プリンタで印刷 ")
            Tips.SetToolTip(ButPreview, " 印刷イメージを画面表示 ")
            Tips.SetToolTip(ButShot, " 画面をファイルに保存 ")
            Tips.SetToolTip(ButCSV, " 見積をエクセルに保存 ")
            ' Opens on the per-kind summary, which also fills prLineG and the totals that printing
            ' reads.
            clkSyukei()
        ElseIf intMode = 0 Then
            ' Only Panel1 with the owner grid is shown. The result buttons are hidden, leaving
            ' Panel1 as the only working area.
            Me.Size = New Size(500, 400)
            Me.Text = "オ－ナー情報の登録"
            Panel1.Visible = True
            Panel1.Location = New Point(0, 0)
            Panel1.Size = New Size(500, 390)
            Panel2.Visible = False
            GrpB1.Visible = False
            ButBuzai.Visible = False
            Butsyukei.Visible = False
            ButKidori.Visible = False
            Label1.Visible = True
            Label1.Text = "項目の変更が出来ます"
            Label2.Visible = False
        End If
    End Sub

    Private Sub ButTanka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTanka.Click
        ' Marks this view's button and returns the other three view buttons to the neutral color
        ' of ButClose.
        ButTanka.BackColor = Color.LightSkyBlue
        ButBuzai.BackColor = ButClose.BackColor
        Butsyukei.BackColor = ButClose.BackColor
        ButKidori.BackColor = ButClose.BackColor
        ' subSetdg5 must run first, because it rebuilds dt3 with the five columns that tankahyoSet
        ' fills by index.
        subSetdg5(dt3, DataGrid1)
        tankahyoSet(dt3, kakakuGL)
    End Sub

    ''' <summary>
    ''' The bitmap is the size of the whole form, but only Panel2, as the screen shows it with its
    ''' grid and figures, is copied into it, from the top-left corner.
    ''' </summary>
    Private Sub Butshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButShot.Click
        Dim kmen As Bitmap
        Dim fnn As String
        kmen = New Bitmap(Me.Width, Me.Height)
        Using copier As Graphics = Graphics.FromImage(kmen)
            copier.CopyFromScreen(Panel2.PointToScreen(Point.Empty), Point.Empty, Panel2.Size)
        End Using

        subDelay(1, 1, "画像を、jpg　で保存します。")
        With SaveDialog1
            .Filter = "kude files (*.jpg)|*.*"
            .DefaultExt = "jpg"
            ' Suggests the current file's base name plus _k.jpg; for example, fNameGL "plan.dat"
            ' gives "plan_k.jpg".
            .FileName = System.IO.Path.GetFileNameWithoutExtension(fNameGL) + "_k." + .DefaultExt
            If (.ShowDialog = DialogResult.Cancel) Then
                Application.DoEvents()
                subDelay(1, 1, "キャンセル　")
                ' The bitmap is disposed on both the cancel path and the save path.
                kmen.Dispose()
                Exit Sub
            End If
            .OverwritePrompt = True    ' チェック入れた
            fnn = .FileName
            ' fNameGL takes the chosen name without folder or extension, and later default names
            ' are built from it.
            fNameGL = System.IO.Path.GetFileNameWithoutExtension(.FileName)
        End With

        kmen.Save(fnn, System.Drawing.Imaging.ImageFormat.Jpeg)
        kmen.Dispose()
        Application.DoEvents()
        subDelay(1, 1, "保存完了")
    End Sub

    Private Sub Butclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        ' Dispose after Close frees the form, so a new FGrid must be created to show it again.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ButZenbu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBuzai.Click
        ' Checking ChkList2 marks ButBuzai, and its CheckedChanged handler unchecks the other list
        ' choices before the full list is built.
        ChkList2.Checked = True
        clkZenbu()
    End Sub

    Private Sub Butsyukei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsyukei.Click
        ChkList1.Checked = True
        ' ButTanka is tinted while the summary shows; ButTanka_Click sets it to light blue
        ' instead.
        ButTanka.BackColor = Color.HotPink
        clkSyukei()
    End Sub

    Private Sub ButKidori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButKidori.Click
        clkKidori()
    End Sub


    Friend Sub clkZenbu()
        ' The take-off is recomputed from the plan on each call and then priced. Entry 0 of the
        ' result supplies the count and amount shown in the labels.
        onePGL = subGetHiroi(mapGL, kihonSqG)
        onePGL = subGetGaku(onePGL, kakakuGL)
        Label1.Text = "総数　 " & onePGL(0).ichiToshiNum & " 丁 "
        Label2.Text = "総金額　" & onePGL(0).Gaku.ToString("#,###") & " 円"
        ' Rebuilds dt3 with the six-column per-piece layout that itiranGridSet fills.
        subSetdg1(dt3, DataGrid1)
        itiranGridSet(dt3, onePGL, 0)
    End Sub
    Friend Sub clkSyukei()
        ' Checking ChkList1 also unchecks the full-list, graph and cut-plan choices, so the
        ' summary becomes the selected print list.
        ChkList1.Checked = True

        onePGL = subGetHiroi(mapGL, kihonSqG)
        onePGL = subGetGaku(onePGL, kakakuGL)

        kubetuGr = subSyukei(onePGL, 0)
        subSetdg2(dt3, DataGrid1)

        ' sDataSet2 adds into these totals ByRef, so they are cleared first. Without this, each
        ' click would add onto the previous totals.
        FkeiG = 0 : HkeiG = 0 : kKeiG = 0
        ' Fills both the grid rows and prLineG. Each group's count goes to FkeiG when its zaiMei
        ' starts with F, and to HkeiG otherwise.
        sDataSet2(dt3, kubetuGr, 1, FkeiG, HkeiG, kKeiG, prLineG)
        Label1.Text = "総数　　　　  " & FkeiG.ToString("#,###") & " 丁"
        Label5.Text = "総数　半割り  " & HkeiG.ToString("#,###") & " 丁"
        Label2.Text = "総金額　      " & kKeiG.ToString("#,###") & " 円"
    End Sub

    Friend Sub clkKidori()
        Chkkidori.Checked = True
        ' Only the take-off is rebuilt here. Pricing comes from subKidori and subKiSyukei, which
        ' price whole stock lengths rather than single pieces.
        onePGL = subGetHiroi(mapGL, kihonSqG)
        Dim Countt As Integer
        Dim kkk() As mapM = subKidori(onePGL, "F", Countt)
        kidoriFr = subKiSyukei(kkk)
        Dim kkk2() As mapM = subKidori(onePGL, "H", Countt)
        ' subKidori returns just a header when it packs no H length, so a length of 1 means none.
        ' A header with count 0 makes sDataSet3 skip the H rows.
        If kkk2.Length > 1 Then
            kidoriHr = subKiSyukei(kkk2)
        Else
            ReDim kidoriHr(0)
            kidoriHr(0).ichiToshiNum = 0
        End If

        subSetdg3(dt3, DataGrid1)

        ' The totals are cleared because sDataSet3 adds to them ByRef.
        FkeiG = 0 : HkeiG = 0 : kKeiG = 0
        sDataSet3(dt3, kidoriFr, kidoriHr, 1, FkeiG, HkeiG, kKeiG, prLineG)
        Label1.Text = "木取り　　　総数 " & FkeiG.ToString("#,###") & " 丁 "
        Label5.Text = "木取り半割　総数 " & HkeiG.ToString("#,###") & " 丁 "
        Label2.Text = "木取り　総金額  " & kKeiG.ToString("#,###") & " 円"
        ' After display, the F header is overwritten with the grand totals, replacing what
        ' subKiSyukei stored there. Gaku gets the whole amount including H groups, ichiTateNum the
        ' F count and ichiMene the H count.
        kidoriFr(0).Gaku = kKeiG
        kidoriFr(0).ichiTateNum = FkeiG
        kidoriFr(0).ichiMene = HkeiG
    End Sub

    Friend Function subKidori(ByVal oneMPp() As mapM, ByVal SFlg As String, ByRef Countt As Integer) As mapM()
        ' Stock lengths being filled, used from index 1; index 0 only carries the final count.
        ' There is room for 1000 lengths.
        Dim narabiiID(1000) As mapM
        Dim j As Integer
        Dim n2 As Integer = 1
        Dim Mtuke As Boolean = False
        Dim i2 As Integer = 0
        ' Pieces of kind SFlg, with room for 100000.
        Dim tMap(100000) As mapM
        Dim tc As Integer = 0

        tMap(0) = oneMPp(0)
        For j = 1 To oneMPp.Length - 1
            ' Pieces from index 1 of the input are kept only when yobiStr equals SFlg, such as "F"
            ' or "H".
            If oneMPp(j).yobiStr = SFlg Then
                tMap(tc) = oneMPp(j)
                tc = tc + 1
            End If
        Next
        ' With no matching piece, a single header with count 0 is returned, and callers treat it
        ' as empty.
        If tc < 1 Then
            ReDim Preserve tMap(0)
            tMap(0).ichiToshiNum = 0
            Return tMap
        End If
        ReDim Preserve tMap(tc - 1)
        tMap(0).ichiToshiNum = tc - 1
        Dim Keyy(tMap.Length - 1) As Integer
        For j = 0 To tMap.Length - 1
            Keyy(j) = -1 * tMap(j).nagasaKey
        Next
        ' Sorting on the negated nagasaKey puts the longest pieces first, so the packing below is
        ' first-fit by decreasing length. For example, keys 5, 9, 3 become -5, -9, -3, sort to -9,
        ' -5, -3, and the pieces come out as 9, 5, 3.
        Array.Sort(Keyy, tMap)
        For j = 0 To tMap.Length - 1
            Mtuke = False
            n2 = 1

            ' Tries each open length from n2 = 1 upward, and opens a fresh length when n2 passes
            ' the last one. A fresh length always takes the piece through one of the two branches
            ' below, so the loop ends.
            While Mtuke = False
                If n2 > i2 Then
                    ' A new length starts with the full stock size ZaiMaxnagasa free and is priced
                    ' at (ZaiMaxnagasa - 1) * TkinGaku; for example, 12 and 100 give 1100.
                    i2 = i2 + 1
                    narabiiID(i2).KnarabiIDVol = New Single(20) {}
                    narabiiID(i2).narabiiSu = 0
                    narabiiID(i2).nagasaKei = 0
                    narabiiID(i2).KnarabiID = ""
                    narabiiID(i2).ichiYokoNum = defsGL.ZaiMaxnagasa
                    narabiiID(i2).Gaku = (defsGL.ZaiMaxnagasa - 1) * defsGL.TkinGaku
                    narabiiID(i2).yobiStr = ""
                    narabiiID(i2).ichiDepth = 0
                End If
                ' ichiDepth 0 marks a length that is still open; 1 and 9 mark it closed.
                If narabiiID(n2).ichiDepth = 0 Then
                    With narabiiID(n2)
                        ' The piece fits when the free size is at least MasuSu - 1, and MasuSu is
                        ' then taken off, so the free size can reach -1. Take ZaiMaxnagasa 12 and
                        ' ZaiOKnagasa 1 with pieces 7, 5, 4. The 7 leaves 5 free, and the 5 leaves
                        ' 0, which closes the length. The 4 opens a second length, leaving 8. The
                        ' first length's KnarabiID is "6-4-".
                        If .ichiYokoNum >= tMap(j).MasuSu - 1 Then
                            .narabiiSu += 1
                            .KnarabiIDVol(.narabiiSu) = tMap(j).MasuSu + 1
                            .KnarabiID += (tMap(j).MasuSu - 1).ToString & "-"
                            .nagasaKei += tMap(j).MasuSu
                            .ichiYokoNum = .ichiYokoNum - tMap(j).MasuSu
                            .yobiStr = tMap(j).yobiStr
                            ' A length whose leftover is at most ZaiOKnagasa is closed, so no
                            ' later, shorter piece is added to it.
                            If .ichiYokoNum <= defsGL.ZaiOKnagasa Then
                                .ichiDepth = 1
                                Exit While
                            Else
                                .ichiDepth = 0
                                Exit While
                            End If
                        ' Only an untouched length takes a piece at least as long as the stock
                        ' size. The piece is recorded at its own size, MasuSu + 1 is taken off,
                        ' and the length is closed with 9. For example, max 12 and piece 14 leave
                        ' -3.
                        ElseIf .ichiYokoNum = defsGL.ZaiMaxnagasa And defsGL.ZaiMaxnagasa <= tMap(j).MasuSu Then
                            .narabiiSu += 1
                            .KnarabiIDVol(.narabiiSu) = tMap(j).MasuSu
                            .KnarabiID += tMap(j).MasuSu.ToString & "-"
                            .nagasaKei += tMap(j).MasuSu
                            .ichiYokoNum = .ichiYokoNum - (tMap(j).MasuSu + 1)
                            .ichiDepth = 9
                            Exit While
                        End If
                    End With
                End If
                n2 = n2 + 1
            End While
        Next
        ' Index 0 carries the number of lengths used, and the array is trimmed to that many plus
        ' the header.
        narabiiID(0).ichiToshiNum = i2
        ReDim Preserve narabiiID(i2)
        Return narabiiID
    End Function

    Friend Function subKiSyukei(ByVal onePP() As mapM) As mapM()
        Dim nSu As Integer = onePP.Length - 1
        Dim map2(1000) As mapM
        Dim guti As Integer = 0
        Dim j As Integer
        Dim k As Integer

        For j = 1 To nSu
            With onePP(j)
                ' nagasaKei of each input length is lowered by 1 in place before it is copied. The
                ' group therefore shows the sum of its MasuSu minus 1; pieces 7 and 5 give 11.
                .nagasaKei = .nagasaKei - 1
                k = 1
                ' Linear search for the group. The first empty slot (ichiTateNum 0) starts a new
                ' group, and a slot with the same KnarabiID joins it. Slots fill in order, so
                ' reaching an empty slot means no earlier group matched.
                While True
                    If map2(k).ichiTateNum = 0 Then
                        map2(k) = onePP(j)
                        ' The piece-size array is cloned so the group does not share it with the
                        ' input length.
                        map2(k).KnarabiIDVol = DirectCast(onePP(j).KnarabiIDVol.Clone(), Single())
                        map2(k).ichiTateNum += 1
                        ' The unit price is one full stock length, TkinGaku * ZaiMaxnagasa, halved
                        ' for H groups; 100 and 12 give 1200 for F and 600 for H.
                        map2(k).ichiMene = defsGL.TkinGaku * defsGL.ZaiMaxnagasa
                        If map2(k).yobiStr = "H" Then
                            map2(k).ichiMene = map2(k).ichiMene / 2
                        End If
                        map2(k).yobiStr = onePP(j).yobiStr
                        guti += 1
                        Exit While
                    ElseIf map2(k).KnarabiID = onePP(j).KnarabiID Then
                        map2(k).ichiTateNum += 1
                        map2(k).Gaku += onePP(j).Gaku
                        Exit While
                    Else
                        k += 1
                    End If
                End While
            End With
        Next
        ' Index 0 ends up with the group count in ichiToshiNum, the number of lengths in ichiMene
        ' and the total amount in Gaku. For example, F groups of 3 and 1 lengths at 1200 give 3600
        ' and 1200, and a header of 4 lengths and 4800.
        ReDim Preserve map2(guti)
        map2(0).ichiToshiNum = guti
        Dim PcKei As Integer = 0
        Dim GakuK As Integer = 0
        For j = 1 To guti
            With map2(j)
                .Gaku = .ichiTateNum * .ichiMene  ''if H の時は幅が半分
                GakuK += .Gaku
                PcKei += .ichiTateNum
            End With
        Next
        map2(0).ichiMene = PcKei
        map2(0).Gaku = GakuK
        Return map2
    End Function


    Private Sub subSetdg1(ByRef Dttt As DataTable, ByRef dgrid As DataGridView)
        ' Grid columns and the table schema are both dropped, then six string columns P00 to P05
        ' are added. The With blocks below index the grid columns that the binding creates from
        ' them.
        dgrid.Columns.Clear()
        Dttt.Columns.Clear()
        Dttt.Clear()

        For j = 0 To 5
            Dttt.Columns.Add("P" & j.ToString.PadLeft(2, "0"), GetType(String))
            Dttt.Columns(0).DataType.ToString()
        Next

        ' Binding to Nothing first makes the next assignment a change even though the same dt3 is
        ' bound again. The grid then builds its columns from the new schema.
        dgrid.DataSource = Nothing
        dgrid.DataSource = Dttt
        dgrid.RowHeadersWidth = 5
        dgrid.ReadOnly = True
        dgrid.AllowUserToAddRows = False
        dgrid.AllowUserToDeleteRows = False
        dgrid.AllowUserToOrderColumns = False
        dgrid.AllowUserToResizeColumns = False
        dgrid.AllowUserToResizeRows = False

        With dgrid.Columns(0)
            .HeaderText = "番号"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 40
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With
        With dgrid.Columns(1)
            .HeaderText = "縦横"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(2)
            .HeaderText = "位置"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 60
            .ReadOnly = True
        End With
        With dgrid.Columns(3)
            .HeaderText = "材種別"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 90
            .ReadOnly = True
        End With
        With dgrid.Columns(4)
            .HeaderText = "長さ"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 70
            .ReadOnly = False
        End With
        With dgrid.Columns(5)
            .HeaderText = "単価"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
    End Sub

    Private Sub subSetdg2(ByRef Dttt As DataTable, ByRef dgrid As DataGridView)
        dgrid.Columns.Clear()
        Dttt.Columns.Clear()
        Dttt.Clear()
        For j = 0 To 5
            Dttt.Columns.Add("P" & j.ToString.PadLeft(2, "0"), GetType(String))
            Dttt.Columns(0).DataType.ToString()
        Next

        dgrid.DataSource = Nothing
        dgrid.DataSource = Dttt
        dgrid.RowHeadersWidth = 5
        dgrid.ScrollBars = ScrollBars.Both

        ' Column order matches sDataSet2: number, kind name, length, count, unit price, amount.
        With dgrid.Columns(0)
            .HeaderText = "番号"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 40
            .ReadOnly = True
        End With
        With dgrid.Columns(1)
            .HeaderText = "材種別"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 90
            .ReadOnly = True
        End With
        With dgrid.Columns(2)
            .HeaderText = "長さ"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.DataSourceNullValue = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .Width = 70
            .ReadOnly = False
        End With
        With dgrid.Columns(3)
            .HeaderText = "数"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(4)
            .HeaderText = "単価"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(5)
            .HeaderText = "金額"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
    End Sub

    Private Sub subSetdg3(ByRef Dttt As DataTable, ByRef dgrid As DataGridView)
        dgrid.Columns.Clear()
        Dttt.Columns.Clear()
        Dttt.Clear()
        For j = 0 To 5
            Dttt.Columns.Add("P" & j.ToString.PadLeft(2, "0"), GetType(String))
            Dttt.Columns(0).DataType.ToString()
        Next

        dgrid.DataSource = Nothing
        dgrid.DataSource = Dttt

        ' Columns match sDataSet3: number, unit price per length, cells, packing pattern, count
        ' and amount.
        With dgrid.Columns(0)
            .HeaderText = "番号"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 40
            .ReadOnly = True
        End With
        With dgrid.Columns(1)
            .HeaderText = "本単価"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(2)
            .HeaderText = "セル数"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 60
            .ReadOnly = False
        End With
        With dgrid.Columns(3)
            .HeaderText = "取り合せ"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 120
            .ReadOnly = True
        End With
        With dgrid.Columns(4)
            .HeaderText = "本数"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(5)
            .HeaderText = "金額計"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 60
            .ReadOnly = True
        End With
    End Sub

    Private Sub subSetdg5(ByRef Dttt As DataTable, ByRef dgrid As DataGridView)
        dgrid.Columns.Clear()
        Dttt.Columns.Clear()
        Dttt.Clear()
        ' Only five columns are added, as tankahyoSet fills P00 to P04.
        For j = 0 To 4
            Dttt.Columns.Add("P" & j.ToString.PadLeft(2, "0"), GetType(String))
            Dttt.Columns(0).DataType.ToString()
        Next
        dgrid.DataSource = Nothing
        dgrid.DataSource = Dttt
        ' The With blocks address columns by index, so configuring 3 and 4 before 2 leaves the
        ' order unchanged. Column 2 holds the product shown as 全長.
        With dgrid.Columns(0)
            .HeaderText = "番号"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 40
            .ReadOnly = True
        End With
        With dgrid.Columns(1)
            .HeaderText = "セル数"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 50
            .ReadOnly = True
        End With
        With dgrid.Columns(3)
            .HeaderText = "全幅額"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 80
            .ReadOnly = False
        End With
        With dgrid.Columns(4)
            .HeaderText = "半幅額"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 80
            .ReadOnly = True
        End With
        With dgrid.Columns(2)
            .HeaderText = "全長"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 100
            .ReadOnly = True
        End With

    End Sub


    Private Sub itiranGridSet(ByRef DTbl As DataTable, ByRef tempset() As mapM, ByVal sw As Integer)
        Dim j As Integer
        Dim Dr As DataRow
        Dim tyoyoko As String
        Dim str() As String
        ' Lists rows 1 to the count held in tempset(0); index 0 is the header and gets no row.
        For j = 1 To tempset(0).ichiToshiNum
            With tempset(j)
                Dr = DTbl.NewRow
                Dr(0) = .ichiToshiNum
                str = MapMoji2(tempset(j))
                Dr(2) = str(6)
                ' Choose maps tateyoko 1 to 縦 and 2 to 横; any other value yields Nothing.
                tyoyoko = Choose(.tateyoko, "縦", "横")
                Dr(1) = tyoyoko
                Dr(3) = .zaiMei
                Dr(4) = .nagasaKei
                ' The unit price comes from the kakakuGL row at MasuSu - 1: the full-width price
                ' for F, the half-width price otherwise. MasuSu 3 reads kakakuGL(2), so MasuSu
                ' must lie between 1 and the table length.
                If .yobiStr = "F" Then
                    Dr(5) = kakakuGL(.MasuSu - 1).kakakuF.ToString("#,###")
                Else
                    Dr(5) = kakakuGL(.MasuSu - 1).kakakuH.ToString("#,###")
                End If
                DTbl.Rows.Add(Dr)
            End With
        Next
    End Sub

    Private Sub sDataSet2(ByRef DTbl As DataTable, ByRef tempset() As mapM, ByVal sw As Integer, ByRef Honkei As Integer, ByRef Honkei2 As Integer, ByRef gakukei As Integer, ByRef datL() As String)
        Dim j As Integer
        Dim Dr As DataRow
        For j = 1 To tempset(0).ichiToshiNum
            With tempset(j)
                Dr = DTbl.NewRow

                ' Rows are numbered by position in tempset, not by any stored number.
                Dr(0) = j.ToString
                Dr(1) = .zaiMei
                Dr(2) = .nagasaKei
                Dr(3) = .ichiYokoNum.ToString
                If .yobiStr = "F" Then
                    Dr(4) = kakakuGL(.MasuSu - 1).kakakuF.ToString("#,###")
                Else
                    Dr(4) = kakakuGL(.MasuSu - 1).kakakuH.ToString("#,###")
                End If
                Dr(5) = .Gaku.ToString("#,###")
                DTbl.Rows.Add(Dr)
                ' The same group is also written as a print line at the matching index. The count
                ' comes from ichiYokoNum and the last two fields from retuSu.
                datL(j) = String.Format("呼び名 : {0,-10}   長さ：{1,7:###,##0.#} mm　 本数：{2,4:###,##0.#}本   単価：{3,5:###,##0.#} 円　 価格計：{4,7:###,##0.#} 円", .zaiMei, .nagasaKei, .ichiYokoNum, .retuSu, .ichiYokoNum * .retuSu)
                If Strings.Left(.zaiMei, 1) = "F" Then
                    Honkei += .ichiYokoNum
                Else
                    Honkei2 += .ichiYokoNum
                End If
                gakukei += .Gaku
            End With
        Next
        ' Index 0 of the print lines holds the group count as text, which subPrtDSet reads as the
        ' number of lines to copy.
        datL(0) = tempset(0).ichiToshiNum.ToString
    End Sub

    Private Sub sDataSet3(ByRef DTbl As DataTable, ByRef tempset() As mapM, ByRef tempset2() As mapM, ByVal sw As Integer, ByRef Honkei As Integer, ByRef Honkei2 As Integer, ByRef gakukei As Integer, ByRef DatL() As String)
        Dim j As Integer
        ' Jj runs across both F and H groups, so the print lines stay contiguous from index 1.
        Dim Jj As Integer = 1
        Dim Dr As DataRow
        For j = 1 To tempset(0).ichiToshiNum
            With tempset(j)
                Dr = DTbl.NewRow
                Dr(0) = j.ToString
                Dr(1) = .ichiMene.ToString("#,###")
                Dr(2) = .nagasaKei.ToString("#,###") & " F"
                Dr(3) = .KnarabiID
                Dr(4) = .ichiTateNum.ToString("#,###")
                Dr(5) = .Gaku.ToString("#,###")
                DTbl.Rows.Add(Dr)
                Honkei += .ichiTateNum
                gakukei += .Gaku
                DatL(Jj) = String.Format("ｾﾙ数:{0,3:00}F  本価格：{1,4:#,##0}円   ｾﾙ数：{2,3}ｾﾙ　木取り：{3,-10}　本数計：{4,5:###,##0}本　額計：{5,6:###,##0}円", defsGL.ZaiMaxnagasa, .ichiMene, .nagasaKei, .KnarabiID, .ichiTateNum, .Gaku)
                Jj += 1
            End With
        Next
        If tempset2(0).ichiToshiNum > 0 Then
            For k = 1 To tempset2(0).ichiToshiNum
                With tempset2(k)
                    Dr = DTbl.NewRow
                    ' H rows continue the numbering because j is one past the F count after the F
                    ' loop. With three F groups, the H rows are 4, 5 and so on.
                    Dr(0) = (j + k - 1).ToString
                    Dr(1) = .ichiMene.ToString("#,###")
                    Dr(2) = .nagasaKei.ToString("#,###") & " H"
                    Dr(3) = .KnarabiID
                    Dr(4) = .ichiTateNum.ToString("#,###")
                    Dr(5) = .Gaku.ToString("#,###")
                    DTbl.Rows.Add(Dr)
                    Honkei2 += .ichiTateNum
                    gakukei += .Gaku
                    DatL(Jj) = String.Format("ｾﾙ数:{0,3:00}H  本価格：{1,4:#,##0}円   ｾﾙ数：{2,3}ｾﾙ　木取り：{3,-10}　本数計：{4,5:###,##0}本　額計：{5,6:###,##0}円", defsGL.ZaiMaxnagasa, .ichiMene, .nagasaKei, .KnarabiID, .ichiTateNum, .Gaku)
                    Jj += 1
                End With
            Next
        End If
        ' Stores the number of print lines written, F and H together.
        DatL(0) = (Jj - 1).ToString
    End Sub

    Private Sub tankahyoSet(ByRef DTbl As DataTable, ByRef tempset() As tankaM)
        Dim j As Integer
        Dim Dr As DataRow
        ' Every kakakuGL entry is listed, index 0 included, unlike the result lists that start at
        ' 1.
        For j = 0 To tempset.Length - 1
            With tempset(j)
                Dr = DTbl.NewRow
                Dr(0) = " --"
                Dr(1) = .Celsu.ToString("#,###")
                ' The 全長 column is Celsu times 95 times 95; Celsu 4 shows 36,100.
                Dr(2) = ((.Celsu * 95 * 95)).ToString("###,###")
                Dr(3) = .kakakuF.ToString("#,###") & "  円"
                Dr(4) = .kakakuH.ToString("#,###") & " 　円"
                DTbl.Rows.Add(Dr)
            End With
        Next
    End Sub


    Private Sub ButOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCSV.Click
        Dim Filen As String
        Dim strbfW As System.IO.StreamWriter

        ' Recomputes onePGL and shows the per-piece list before writing it.
        clkZenbu()

        ' The same file name on the desktop is used each time; the writer overwrites it (append
        ' False) in the system default encoding.
        Filen = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & "9de10out.csv"
        Dim str() As String
        Dim j As Integer
        Dim w As String
        Try
            strbfW = New System.IO.StreamWriter(Filen, False, System.Text.Encoding.Default)
            w = "通し番号,配置,種別,セル数,始端延び,終端延び,材長さ,縦横,金額"
            strbfW.WriteLine(w)
            For j = 1 To onePGL(0).ichiToshiNum
                str = MapMoji2(onePGL(j))
                With onePGL(j)
                    w = ""
                    w = w & .ichiToshiNum.ToString & ","
                    ' The position column is built from parts 1, 4 and 2 of MapMoji2's result,
                    ' with 面 and 列 inserted.
                    w = w & " " & str(1) & "面" & str(4) & str(2) & "列,"
                    w = w & .yobiStr & ","
                    ' The cell count is written as the length of KnarabiIDA minus 2.
                    w = w & (.KnarabiIDA.Length - 2).ToString & ","
                    w = w & .TNobi.ToString & ","
                    w = w & .ENobi.ToString & ","
                    w = w & .nagasaKei.ToString & ","
                    w = w & Choose(.tateyoko, "縦", "横") + "," & .Gaku.ToString & ","
                    strbfW.WriteLine(w)
                End With
            Next
            w = ",,,,,,"
            strbfW.WriteLine(w)
            ' sData calls clkSyukei, so after an export the grid shows the summary view rather
            ' than the full list.
            sData(strbfW)
            strbfW.Close()
            subDelay(1, 2, "　ディスクトップに書き出しました。　完了　")
        Catch ex As System.IO.IOException
            MsgBox("ファイルが開かれています。閉じてから再度実行して下さい", MsgBoxStyle.Information)
            subDelay(1, 3, "　書き出しは中止されました。　エラー　")
        End Try
    End Sub

    Private Sub sData(ByRef outstream As System.IO.StreamWriter)
        Dim out As String
        out = "集計,,,,,,"
        outstream.WriteLine(out)
        out = "通し番号,種別,セル数,始端延び,終端延び,材長さ,数,金額"
        outstream.WriteLine(out)
        ' Refreshes kubetuGr before it is read; this also rebuilds dt3, the totals and prLineG.
        clkSyukei()
        For K = 1 To kubetuGr(0).ichiToshiNum
            With kubetuGr(K)
                out = ""
                out = out & K.ToString & ","
                out = out & .yobiStr & ","                       'typ
                out = out & (.KnarabiIDA.Length - 2).ToString & ","
                out = out & (.TNobi).ToString & ","
                out = out & (.ENobi).ToString & ","
                out = out & (.nagasaKei).ToString & ","
                out = out & (.ichiYokoNum).ToString & "," + .Gaku.ToString
                outstream.WriteLine(out)
            End With
        Next

        ' The closing total is the piece count of onePGL, not a sum of the group rows.
        out = ",,,,合計," + onePGL(0).ichiToshiNum.ToString
        outstream.WriteLine(out)
    End Sub
    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrt.Click
        Select Case intMode
            Case 1
                ' Printing starts only when one of the four list or graph choices is checked;
                ' Chknara alone is not enough.
                If ChkGraph.Checked = True Or ChkList1.Checked = True _
                Or ChkList2.Checked = True Or Chkkidori.Checked = True _
                       Then PrintDocument1.Print()
            Case 2
                If MsgBox("更新します。", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Mode 2 copies the edited values back into settdefs in the grid's row order,
                    ' then saves them through resave.
                    settdefs = dataGridSave(settdefs)
                    resave(settdefs)
                    Close()
                End If
        End Select
    End Sub

    Private Sub ButPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPreview.Click
        Select Case intMode
            Case 1
                ' The preview puts its own controller on the document only over a plain one, and
                ' leaves it there: it gets a plain one, and the earlier one comes back for 印刷.
                Dim printer As Printing.PrintController = PrintDocument1.PrintController
                PrintDocument1.PrintController = New Printing.StandardPrintController
                PrintPreviewDialog1.Document = PrintDocument1
                PrintPreviewDialog1.ShowDialog()
                PrintDocument1.PrintController = printer
            Case 2
                ' Mode 2 uses this button to abandon edits and close without saving.
                If MsgBox("キャンセルします", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Close()
                End If
        End Select
    End Sub

    Private Sub PageUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim drawtyp As New DrawSetM
        ' heimen is the larger of width plus depth and height plus depth; below it is raised to at
        ' least 850.
        Dim heimen As Integer = Math.Max(zentaiGL.sunpoYokoSize + zentaiGL.sunpoOkuSize, zentaiGL.sunpoTateSize + zentaiGL.sunpoOkuSize)
        Dim datL(500) As String
        ' Mono's printer places text in points but lines in hundredths of an inch; counting in points
        ' scaled by 0.72 puts both in hundredths. The preview bitmap already agrees.
        If Not PrintDocument1.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.ScaleTransform(0.72, 0.72)
        End If

        With drawtyp
            .drawS = e.Graphics
            .myf = New Font("ＭＳ ゴシック", 11)
            .prtDraw = True
        End With

        With prtPlot
            .h = 850  ''紙Y幅
            .w = 400  ''紙のX幅
            If heimen < Math.Max(.h, .w) Then
                heimen = Math.Max(.h, .w)
            End If
            ' The scale factors fit the drawing into the page box: with heimen 1000, ex = 400 /
            ' 800 = 0.5 and ey = 850 / 1500 ≈ 0.57.
            .ex = .w / (heimen * 0.8)  ''中味が全部印刷される
            .ey = .h / (heimen * 1.5)  ''同
            ' With depth 400 and ex 0.5, the X offset is 220 + 200 = 420.
            .ofsX = 220 + zentaiGL.sunpoOkuSize * prtPlot.ex  ''奥行きの寸法を印刷
            .ofsY = 50
            .genten.X = 30
            .genten.Y = 30
        End With

        PrintDocument1.DefaultPageSettings.Margins.Top = 0
        e.PageSettings.Landscape = True
        ' In the combined print, clkSyukei first refreshes prLineG and the totals for the summary
        ' part, which is copied in from index 12. clkKidori then replaces them with the cut plan,
        ' appended after a blank gap.
        If Chknara.Checked = True Then
            clkSyukei()
            onePGL = subGetHiroi(mapGL, kihonSqG)
            onePGL = subGetGaku(onePGL, kakakuGL)
            datL(1) = defsGL.Title
            datL(2) = defsGL.Owne
            datL(3) = defsGL.Adrss
            datL(4) = defsGL.tell
            datL(5) = defsGL.faxx
            datL(6) = defsGL.tantou
            datL(7) = defsGL.mail
            datL(8) = "　  コメント　" & comentGL
            datL(9) = "　　　　　　長さごと　集計  " & Now.ToShortDateString & "  " & Now.ToShortTimeString
            datL(10) = String.Format("総数　  全－{0,-9:#,###} 丁　　 半－{1,-9:#,###} 丁", FkeiG, HkeiG)
            datL(11) = String.Format("総金額　 {0,9:#,###} 円", kKeiG)
            ' datL(0) tracks the last filled index. subPrtDSet copies prLineG, count line first,
            ' starting at 12. With three summary lines, indices 12 to 15 are filled and datL(0)
            ' becomes "15".
            datL(0) = 12
            datL = subPrtDSet(datL, prLineG, datL(0))

            clkKidori()
            ' datL(0) is text, and += 1 converts it to a number and back, so "15" becomes "16".
            ' The lines that follow take 16 to 20, and the cut plan is copied from 21.
            datL(0) += 1
            datL(datL(0)) = "　"
            datL(0) += 1
            datL(datL(0)) = "　"
            datL(0) += 1
            datL(datL(0)) = " 　　　　　　　木取り　割付け  " & Now.ToShortDateString & " " & Now.ToShortTimeString
            datL(0) += 1
            datL(datL(0)) = String.Format("総数　  全－{0,-9:#,###} 丁　　 半－{1,-9:#,###} 丁", FkeiG, HkeiG)
            datL(0) += 1
            datL(datL(0)) = String.Format("総金額　 {0,9:#,###} 円", kKeiG)
            datL(0) += 1
            datL = subPrtDSet(datL, prLineG, datL(0))
            PrtStr1(drawtyp, prtPlot, datL)
        ElseIf ChkList1.Checked = True Then
            onePGL = subGetHiroi(mapGL, kihonSqG)
            onePGL = subGetGaku(onePGL, kakakuGL)
            datL(1) = defsGL.Title
            datL(2) = defsGL.Owne
            datL(3) = defsGL.Adrss
            datL(4) = defsGL.tell
            datL(5) = defsGL.faxx
            datL(6) = defsGL.tantou
            datL(7) = defsGL.mail
            datL(8) = "　  コメント　" & comentGL
            datL(9) = "　　　　　　長さごと　集計  " & Now.ToShortDateString & "  " & Now.ToShortTimeString
            datL(10) = String.Format("総数　  全－{0,-9:#,###} 丁　　 半－{1,-9:#,###} 丁", FkeiG, HkeiG)
            datL(11) = String.Format("総金額　 {0,9:#,###} 円", kKeiG)
            datL = subPrtDSet(datL, prLineG, 12)
            PrtStr1(drawtyp, prtPlot, datL)

        ElseIf Chkkidori.Checked = True Then
            datL(1) = defsGL.Title
            datL(2) = defsGL.Owne
            datL(3) = defsGL.Adrss
            datL(4) = defsGL.tell
            datL(5) = defsGL.faxx
            datL(6) = defsGL.tantou
            datL(7) = defsGL.mail
            datL(8) = "　  コメント　" & comentGL
            datL(9) = " 　　　　　　　木取り　割付け  " & Now.ToShortDateString & " " & Now.ToShortTimeString
            datL(10) = String.Format("総数　  全－{0,-9:#,###} 丁　　 半－{1,-9:#,###} 丁", FkeiG, HkeiG)
            datL(11) = String.Format("総金額　 {0,9:#,###} 円", kKeiG)
            datL = subPrtDSet(datL, prLineG, 12)
            PrtStr1(drawtyp, prtPlot, datL)
        ElseIf ChkGraph.Checked = True Then
            PrtDraw(drawtyp, prtPlot, 1)
        End If
        ' Everything is placed on one page, and no further pages are requested.
        e.HasMorePages = False
    End Sub

    Private Function subPrtDSet(ByVal datL() As String, ByVal datL2() As String, ByVal numb As Integer) As String()
        Dim j As Integer
        ' datL2(0) holds the line count, and the loop copies indices 0 to that count, so the count
        ' text itself lands at numb. Numb 12 and count 3 fill 12 to 15 from datL2(0) to datL2(3),
        ' and datL(0) becomes "15".
        Dim ss As Integer = CType(datL2(0), Integer)
        For j = numb To numb + ss
            datL(j) = datL2(j - numb)
        Next
        datL(0) = (j - 1).ToString
        Return datL
    End Function

    Private Function subPrtDSet2(ByVal kube() As mapM, ByVal datL() As String, ByVal numb As Integer, ByRef Fkei As Integer, ByRef HKei As Integer) As String()
        Dim j As Integer
        ' Writes one line per kube entry from index 1, placed from numb on. Numb 12 with a kube of
        ' length 4 fills 12 to 14 and sets datL(0) to "14".
        Dim ss As Integer = numb + kube.Length - 2
        For j = numb To ss
            With kube(j - numb + 1)
                datL(j) = String.Format("基本ｾﾙ数:{0,5:##0}  本価格：{1,7:#,##0}円   ｾﾙ数：{2,3}ｾﾙ　　木取り：{3,-10}　本数計：{4,7:###,##0}本", defsGL.ZaiMaxnagasa, .ichiMene, .nagasaKei, .KnarabiID, .ichiTateNum, .Gaku)
                If Strings.Left(.zaiMei, 1) = "F" Then
                    Fkei += .ichiYokoNum
                Else
                    HKei += .ichiYokoNum
                End If
            End With
        Next
        datL(0) = (j - 1).ToString
        Return datL
    End Function

    Private Sub PrtStr1(ByRef drawsetp As DrawSetM, ByRef prtPlot As pictSet, ByVal datapr() As String)
        Dim myf As New Font("ＭＳ ゴシック", 11)
        Dim str() As String
        Dim zikuX As Integer
        Dim zikuY As Integer
        Dim j As Integer

        ' Row 0 of the text layout gives the origin in fields 1 and 2, and the font name and size
        ' in fields 3 and 4. Rows 2 to 8 give the positions of the matching datapr header lines.
        prtSdata = setPrtSG()
        str = prtSdata(0).Split(",")
        zikuX = str(1)
        zikuY = str(2)
        myf = New Font(str(3), CInt(str(4)))
        ' J and j are the same variable, because VB names are case-insensitive.
        For J = 2 To 8
            str = prtSdata(J).Split(",")
            drawsetp.drawS.DrawString( _
                datapr(J), _
                 myf, Brushes.Black, _
                  CInt(str(0)) + zikuX, _
                  CInt(str(1)) + zikuY, _
                  New StringFormat _
                  )
        Next
        ' Line-layout rows are offset by 8 from datapr, so datapr(9) pairs with row 1. Each row
        ' gives the pen width in field 1 and the end points in fields 2 to 5. The text is drawn 10
        ' right and 3 down from the line's start.
        prtLdata = setPrtL()
        str = prtLdata(0).Split(",")
        ' datapr(0) is the last filled index, and the loop prints through it; with datapr(0) = 20,
        ' layout rows 1 to 12 are used.
        Dim jKaisuu As Integer = CType(datapr(0), Integer)
        zikuX = str(1)
        zikuY = str(2)
        For j = 9 To jKaisuu
            str = prtLdata(j - 8).Split(",")
            Dim linePen As New System.Drawing.Pen(Color.Black, CInt(str(1)))
            drawsetp.drawS.DrawLine( _
                               linePen, _
                                CInt(str(2)) + zikuX, CInt(str(3)) + zikuY, CInt(str(4)) + zikuX, CInt(str(5)) + zikuY)
            linePen.Dispose()
            Dim pi1 As Integer = CInt(str(2)) + 10 '調整 ちょっと右下へ
            Dim pi2 As Integer = CInt(str(3)) + 3
            drawsetp.drawS.DrawString( _
                datapr(j), _
                 myf, Brushes.Black, _
                    pi1 + zikuX, pi2 + zikuY, _
                  New StringFormat _
                  )
        Next
        ' After the loop j is one past the last line, so one more rule, from the next layout row,
        ' closes the list: row 13 in that example.
        str = prtLdata(j - 8).Split(",")
        Dim lastPen As New System.Drawing.Pen(Color.Black, CInt(str(1)))
        drawsetp.drawS.DrawLine( _
                           lastPen, _
                            CInt(str(2)) + zikuX, CInt(str(3)) + zikuY, CInt(str(4)) + zikuX, CInt(str(5)) + zikuY)
        lastPen.Dispose()
    End Sub


    Private Sub PrtDraw(ByRef drawsetp As DrawSetM, ByRef prtPlot As pictSet, ByVal i As Integer)
        Dim Kazu As Integer = 0
        ' The selection is built in three steps, each receiving the rectangle array from the step
        ' before, so their order matters.
        drawrectG = subSelect(mapGL, kihonSqG, LinkG, SelMenGL, Kazu, SelHorizGL, SelTateGL)
        drawrectG = subSelTate(mapGL, kihonSqG, LinkG, SelMenGL, SelTateGL, drawrectG, Kazu, SelHorizGL)
        drawrectG = subSelHoriz(mapGL, kihonSqG, LinkG, SelMenGL, SelTateGL, drawrectG, Kazu, SelHorizGL)
        ' Rectangles are drawn by Frmdtl's routine, then the labels by subDrawStrsP on the same
        ' graphics.
        Frmdtl.subDrawRect(drawrectG, drawsetp, prtPlot)
        subDrawStrsP(drawrectG, drawsetp, prtPlot)
    End Sub

    Private Sub ButPrtSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrtSet.Click
        Select Case intMode
            Case 1
                PrintDialog1.Document = PrintDocument1
                ' Cancelling the printer dialog prints nothing.
                If PrintDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
                PrintDocument1.Print()
            Case 2
                ' Mode 2 unlocks only the value column for editing.
                DataGrid1.Columns(0).ReadOnly = False
                DataGrid1.Columns(1).ReadOnly = True
                subDelay(1, 1, "最初の項のみ、編集できます。")
        End Select
    End Sub

    Private Function sDataP1(ByRef tempset() As mapM) As String()
        Dim j As Integer
        Dim tyoyoko As String
        Dim str() As String
        Dim datL(1000) As String
        Dim prLine1 As String
        For j = 1 To tempset(0).ichiToshiNum
            With tempset(j)
                prLine1 = " "
                prLine1 += .ichiToshiNum.ToString & "  "
                str = MapMoji2(tempset(j))
                prLine1 += str(6) & "  "
                prLine1 += .KnarabiIDA.Length.ToString & "  "
                prLine1 += .nagasaKei.ToString & "  "
                prLine1 += chgchr2Str(.KnarabiIDA) & "  "
                tyoyoko = Choose(.tateyoko, "縦", "横") + "  "
                prLine1 += tyoyoko & "  "
                prLine1 += .Gaku.ToString & " "
                datL(j) = prLine1
            End With
        Next
        ' Index 0 receives j after the loop, which is the entry count plus one: three entries give
        ' "4".
        datL(0) = j.ToString
        Return datL
    End Function

    Private Function sDataP2(ByRef tempset() As mapM) As String()
        Dim j As Integer
        ' Room for 100 lines, index 0 included.
        Dim datL(100) As String
        Dim prLine2 As String
        For j = 1 To tempset(0).ichiToshiNum
            With tempset(j)
                prLine2 = " "
                prLine2 += j.ToString & " "
                prLine2 += .KnarabiIDA.Length.ToString & " "
                prLine2 += .nagasaKei.ToString & " "
                prLine2 += chgchr2Str(.KnarabiIDA) & " "
                prLine2 += .ichiYokoNum.ToString & " 2"
                prLine2 += .Gaku.ToString & " "
                datL(j) = prLine2
            End With
        Next
        datL(0) = j.ToString
        Return datL
    End Function

    Private Sub ChkList1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkList1.CheckedChanged
        If ChkList1.Checked Then
            Butsyukei.BackColor = Color.SkyBlue
            ' The four list and graph choices exclude each other: checking one unchecks the other
            ' three. Their handlers then only reset their colors, so the chain stops after one
            ' level.
            ChkList2.Checked = Not ChkList1.Checked
            ChkGraph.Checked = Not ChkList1.Checked
            Chkkidori.Checked = Not ChkList1.Checked
        Else
            Butsyukei.BackColor = ButClose.BackColor
        End If
    End Sub

    Private Sub ChkToroku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToroku.CheckedChanged
        ' The owner grid is editable only while chkToroku is checked, and ButcClose writes the
        ' file under the same condition.
        If chkToroku.Checked Then
            DataGV2.BorderStyle = BorderStyle.Fixed3D
            DataGV2.Enabled = True
        Else
            DataGV2.BorderStyle = BorderStyle.None
            DataGV2.Enabled = False
        End If
    End Sub

    Private Sub ChkGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGraph.CheckedChanged
        If ChkGraph.Checked Then
            ' The graph also excludes the combined Chknara print, and checking Chknara in turn
            ' unchecks the graph.
            Chknara.Checked = False
            ChkGraph.BackColor = Color.SkyBlue
            ChkList2.Checked = Not ChkGraph.Checked
            ChkList1.Checked = Not ChkGraph.Checked
            Chkkidori.Checked = Not ChkGraph.Checked
        Else
            ChkGraph.BackColor = ButClose.BackColor
        End If
    End Sub
    Private Sub ChkNara_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chknara.CheckedChanged
        If Chknara.Checked Then
            ChkGraph.Checked = False
            Chknara.BackColor = Color.SkyBlue
        Else
            Chknara.BackColor = ButClose.BackColor
        End If
    End Sub

    Private Sub ChkList2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkList2.CheckedChanged
        If ChkList2.Checked Then
            ButBuzai.BackColor = Color.SkyBlue
            ChkList1.Checked = Not ChkList2.Checked
            ChkGraph.Checked = Not ChkList2.Checked
            Chkkidori.Checked = Not ChkList2.Checked
        Else
            ButBuzai.BackColor = ButClose.BackColor
        End If
    End Sub

    Private Sub Chkkidori_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkkidori.CheckedChanged
        If Chkkidori.Checked Then
            ButKidori.BackColor = Color.SkyBlue
            ChkList2.Checked = Not Chkkidori.Checked
            ChkGraph.Checked = Not Chkkidori.Checked
            ChkList1.Checked = Not Chkkidori.Checked
        Else
            ButKidori.BackColor = ButClose.BackColor
        End If
    End Sub

    Private Sub subeditDef(ByVal teigiF() As MainDefM)
        ' A fresh table is made on each call, separate from dt3.
        Dim dt1 As New DataTable
        subSetdg4(dt1, DataGrid1)
        sDefsSet(dt1, teigiF, 0)
    End Sub

    Private Sub subSetdg4(ByRef Dttt As DataTable, ByRef dgrid As DataGridView)
        dgrid.Columns.Clear()
        Dttt.Columns.Clear()
        Dttt.Clear()
        For j = 0 To 1
            Dttt.Columns.Add("P" & j.ToString.PadLeft(2, "0"), GetType(String))
            Dttt.Columns(0).DataType.ToString()
        Next

        ' Column 0 holds the value and is editable, and column 1 the description. dataGridSave
        ' later reads column 0 row by row.
        dgrid.DataSource = Dttt
        dgrid.AllowUserToOrderColumns = False
        dgrid.AllowUserToAddRows = False
        dgrid.AllowUserToDeleteRows = False
        dgrid.AllowUserToResizeRows = False
        With dgrid.Columns(0)
            .HeaderText = "値"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 350
            .ReadOnly = False
        End With
        With dgrid.Columns(1)
            .HeaderText = "コメント"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.DataSourceNullValue = ""
            .Width = 300
            .ReadOnly = True
        End With
    End Sub

    Private Sub sDefsSet(ByRef DTbl As DataTable, ByRef tempset() As MainDefM, ByVal sw As Integer)
        Dim jj As Integer
        Dim Dr As DataRow
        For jj = 1 To tempset(0).Atai
            With tempset(jj)
                ' Only entries with flg1 = 1 become rows, in array order, and dataGridSave relies
                ' on that same order to map rows back.
                If .flg1 = 1 Then
                    Dr = DTbl.NewRow
                    Dr(0) = .ataiS
                    Dr(1) = .comments
                    DTbl.Rows.Add(Dr)
                End If
            End With
        Next
    End Sub

    Private Sub subDrawStrsP(ByVal kukei() As Rectangle, ByRef drw As DrawSetM, ByRef PB1 As pictSet)
        Dim myfont As Font = New Font("MS UI Gothic", 10)
        ' tygd stays at (0, 0), so it adds nothing to the first two positions.
        Dim tygd As Point
        Dim j As Integer

        Dim aBrush As Brush
        Dim DStr(9) As DStrM
        aBrush = Brushes.Black

        With DStr(0)
            ' Only the first two labels follow the drawing, placed relative to the first rectangle
            ' through subPlX and subPlY; the rest sit at fixed page positions.
            .ichi.X = subPlX(kukei(0).X - 200 + tygd.X + PB1.genten.X, PB1)
            .ichi.Y = subPlY(kukei(0).Y - 250 + tygd.Y + PB1.genten.Y, PB1)
            .strin = "　←　側面図　↓上面図　↑正面図　　"
            .brs = aBrush
        End With
        With DStr(1)
            .ichi.X = subPlX(kukei(0).X - 200 + tygd.X + PB1.genten.X, PB1)
            .ichi.Y = subPlY(kukei(0).Y - 150 + tygd.Y + PB1.genten.Y, PB1) + 20
            .brs = aBrush
        End With

        With DStr(2)
            .ichi.X = 40
            .ichi.Y = 20
            .strin = "全体寸法　" & Now.ToShortDateString & "  " & Now.ToShortTimeString
            .brs = aBrush
        End With

        With DStr(3)
            .ichi.X = 60
            .ichi.Y = 50
            .strin = " 巾:      mm "
            .brs = aBrush
        End With
        With DStr(4)
            .ichi.X = 220
            .ichi.Y = 50
            .strin = zentaiGL.sunpoYokoSize.ToString
            .brs = aBrush
        End With

        With DStr(5)
            .ichi.X = 60
            .ichi.Y = 70
            .strin = " 全体高さ: mm "
            .brs = aBrush
        End With
        With DStr(6)
            .ichi.X = 220
            .ichi.Y = 70
            .strin = zentaiGL.sunpoTateSize.ToString
            .brs = aBrush
        End With

        With DStr(7)
            .ichi.X = 60
            .ichi.Y = 90
            .strin = " 奥行き: mm "
            .brs = aBrush
        End With
        With DStr(8)
            .ichi.X = 220
            .ichi.Y = 90
            .strin = zentaiGL.sunpoOkuSize.ToString
            .brs = aBrush
        End With

        With DStr(9)
            .ichi.X = 220
            .ichi.Y = 120
            .strin = comentGL
            .brs = aBrush
        End With
        ' All ten labels are drawn in this 9-point font; the 10-point font made at the start is
        ' not used for drawing.
        myfont = New Font("MS UI Gothic", 9)
        For j = 0 To 9
            drw.drawS.DrawString(DStr(j).strin, myfont, DStr(j).brs, DStr(j).ichi.X, DStr(j).ichi.Y)
        Next
    End Sub

    Private Function dataGridSave(ByVal temppDefs() As MainDefM) As MainDefM()
        Dim j As Integer
        Dim jjj As Integer = 0
        For j = 1 To temppDefs(0).Atai
            If temppDefs(j).flg1 = 1 Then
                ' jjj counts grid rows in step with the flg1 = 1 entries, matching the order in
                ' which sDefsSet added them. Each rebuilt line joins KWord, value and comment with
                ' "  ,  ".
                temppDefs(j).ataiS = DataGrid1.Item(0, jjj).Value
                jjj += 1
                temppDefs(j).strLine = temppDefs(j).KWord & "  ,  " & temppDefs(j).ataiS & "  ,  " & temppDefs(j).comments
            End If
        Next
        Return temppDefs
    End Function

    Friend Sub subComment()
        TextBCom.Text = comentGL.Clone

        Panel1.Visible = True
        ' setGrid2 must run before gridDataInn2, because it creates the three columns the rows are
        ' written into.
        setGrid2(DataGV2, dt4)
        gridDataInn2(dt4, defsGL)
    End Sub

    Private Sub gridDataInn2(ByRef DTbl As DataTable, ByVal defsss As defsM)
        Dim str() As String
        Dim str1() As String
        Dim j As Integer
        Dim Dr As DataRow

        str = IO.File.ReadAllLines(fileDefG, System.Text.Encoding.Default)
        j = 0
        For Each tmp As String In str
            ' Each key line needs at least three comma-separated fields (key, value, comment), and
            ' a value is read only up to its first comma.
            str1 = tmp.Split(",")
            Select Case str1(0)
                Case "#Title"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    ' dvl keeps the grid row of each key. j counts only the key rows added, so it
                    ' equals the row index, and if a key appears twice the later row wins.
                    dvl(0) = j
                    j += 1

                Case "#Own"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(1) = j
                    j += 1
                Case "#Adres"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(2) = j
                    j += 1
                Case "#Tel"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(3) = j
                    j += 1
                Case "#Fax"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(4) = j
                    j += 1
                Case "#Tanto"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(5) = j
                    j += 1
                Case "#Mail"
                    Dr = DTbl.NewRow
                    Dr(0) = str1(0)
                    Dr(1) = str1(1)
                    Dr(2) = str1(2)
                    DTbl.Rows.Add(Dr)
                    dvl(6) = j
                    j += 1
                ' Lines with any other first field are skipped and get no row.
                Case Else
            End Select
        Next
    End Sub

    Private Sub setGrid2(ByRef dgrid As DataGridView, ByRef dta As DataTable)
        dta.Columns.Clear()
        dta.Rows.Clear()
        dta.Clear()

        Dim Col() As String = {"　キー", "　データ 変更可", "　コメント"}
        Dim Colw() As Integer = {60, 200, 220}
        Dim j As Integer
        Dim datacolum As DataColumn
        For j = 0 To 2
            datacolum = New DataColumn
            datacolum.ColumnName = Col(j)
            ' Only the middle data column is editable in the table itself.
            If j <> 1 Then datacolum.ReadOnly = True Else datacolum.ReadOnly = False
            datacolum.DataType = System.Type.GetType("System.String")
            dta.Columns.Add(datacolum)
        Next

        dgrid.DataSource = dta
        dgrid.RowHeadersVisible = True
        dgrid.RowHeadersWidth = 30
        dgrid.Font = New Font("MS UI Gothic", 10)
        dgrid.ScrollBars = ScrollBars.Horizontal
        dgrid.ReadOnly = False
        ' Users may add rows, but savedefes reads only the rows indexed by dvl, so added rows are
        ' not written.
        dgrid.AllowUserToAddRows = True
        dgrid.AllowUserToDeleteRows = False
        dgrid.AllowUserToOrderColumns = False
        dgrid.AllowUserToResizeColumns = False
        dgrid.AllowUserToResizeRows = False

        For Each col1 As DataGridViewColumn In dgrid.Columns
            col1.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For j = 0 To Col.Length - 1
            dgrid.Columns(j).Width = Colw(j)
        Next
    End Sub


    Private Sub ButcClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButcClose.Click
        Panel1.Visible = False
        ' The comment is kept in comentGL whether or not the owner data is written.
        comentGL = TextBCom.Text.Clone
        If chkToroku.Checked Then savedefes(DataGV2, fileDefG)
        Me.Close()
    End Sub

    Private Sub ButcCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Panel1.Visible = False
        ' Neither the comment nor the grid edits are kept.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub savedefes(ByVal DGV2 As DataGridView, ByVal fileD As String)
        Dim str As String
        Dim str1 As String
        Dim str2 As String()

        ' The file is read in full and the new lines are gathered in memory; the file is rewritten
        ' only once they are all made, so a failure on the way leaves it as it was.
        Dim str00() As String = IO.File.ReadAllLines(fileD, System.Text.Encoding.Default)
        Dim sw As New IO.StringWriter
        str = ""
        str1 = ""
        For Each tmp As String In str00
            str = tmp
            ' Only lines starting with # are examined, and all others are written back unchanged.
            If Strings.Left(str, 1) = "#" Then
                str2 = str.Split(","c)
                ' For each known key, the value comes from column 1 of the grid row recorded in
                ' dvl and is also stored in defsGL. The line is rebuilt from the key, the new
                ' value and the old third field, and fields after the third are dropped. Unknown #
                ' lines keep their text.
                Select Case str2(0)
                    Case "#Title"
                        defsGL.Title = DGV2.Item(1, dvl(0)).Value.ToString
                        str1 = str2(0) & "," & defsGL.Title & "," & str2(2)
                    Case "#Own"
                        defsGL.Owne = DGV2.Item(1, dvl(1)).Value.ToString
                        str1 = str2(0) & "," & defsGL.Owne & "," & str2(2)
                    Case "#Adres"
                        defsGL.Adrss = DGV2.Item(1, dvl(2)).Value.ToString
                        str1 = str2(0) & "," & defsGL.Adrss & "," & str2(2)
                    Case "#Tel"
                        defsGL.tell = DGV2.Item(1, dvl(3)).Value.ToString
                        str1 = str2(0) & "," & defsGL.tell & "," & str2(2)
                    Case "#Fax"
                        defsGL.faxx = DGV2.Item(1, dvl(4)).Value.ToString
                        str1 = str2(0) & "," & defsGL.faxx & "," & str2(2)
                    Case "#Tanto"
                        defsGL.tantou = DGV2.Item(1, dvl(5)).Value.ToString
                        str1 = str2(0) & "," & defsGL.tantou & "," & str2(2)
                    Case "#Mail"
                        defsGL.mail = DGV2.Item(1, dvl(6)).Value.ToString
                        str1 = str2(0) & "," & defsGL.mail & "," & str2(2)
                    Case Else
                        str1 = str
                End Select
                sw.WriteLine(str1)
            Else
                sw.WriteLine(str)

            End If
        Next
        sw.Close()
        ' The whole file is replaced in one write, in the same encoding it was read in.
        IO.File.WriteAllText(fileD, sw.ToString, System.Text.Encoding.Default)
    End Sub

End Class
