' Event handlers and helpers for the detail form that edits a layout of faces (mapGL), rows (retu)
' and cells (narabiIDA codes). It covers saving to comma-separated .qde text, deleting and
' half-toggling selected cells, switching selection modes, bulk selection by orientation, JPEG
' export and opening FGrid sub-forms. The selection is held in two parallel arrays: LinkG(jx)
' gives face, row and cell numbers, and clickedd(jx) marks whether that link is selected. Editing
' routines change mapGL first, then clear clickedd, then call subGrpDraw and chgSyukei, so the
' screen and totals always follow the edited data. The mode radio buttons decide whether sakujo
' works on whole rows or single cells, and whether ButHan_Click runs at all.
Imports System.Windows.Forms
Imports System.IO

Partial Public Class Frmdtl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes mapO and zentaiGL as text records, each starting with a type tag: one "0" header,
    ''' then per face a "1" record, and per row a "2" and a "4" record. Returns 0 if the dialog is
    ''' cancelled and 1 after writing.
    ''' </summary>
    Private Function subSaveFile(ByVal mapO() As mapM) As Integer
        Dim backupFile As String
        With SaveDlog1
            .InitialDirectory = savePathG
            .FileName = fNameGL
            .DefaultExt = "qde"
            .Filter = "kude files (*.qde)|*.qde|All files (*.*)|*.*"
            .AddExtension = True

            ' On cancel nothing is written, and fNameGL keeps its old value.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return 0
            End If
            .OverwritePrompt = True


            ' backupFile keeps the full chosen path for the writer, while fNameGL keeps only the
            ' base name with ".qde" forced on. The JPEG export later reuses that base name.
            backupFile = .FileName
            fNameGL = IO.Path.GetFileNameWithoutExtension(.FileName) & ".qde"
        End With

        Dim swF As StreamWriter
        ' False overwrites any existing file rather than appending. Encoding.Default writes in the
        ' system's default code page.
        swF = New StreamWriter(backupFile, False, System.Text.Encoding.Default) '文字コード指定

        Dim ix, JX, lp As Integer

        ' Header record: tag "0", then the eleven zentaiGL size fields in this order, then
        ' comentGL, each followed by a comma.
        Dim baseline As String = "0,"
        With zentaiGL


            baseline = baseline & zentaiGL.sizeMenSu.ToString & ","
            baseline = baseline & .sizeTateAmari.ToString & ","
            baseline = baseline & .sizeTatesu.ToString & ","
            baseline = baseline & .sizeYokoAmari.ToString & ","
            baseline = baseline & .sizeYokosu.ToString & ","
            baseline = baseline & .souSu.ToString & ","
            baseline = baseline & .sunpoOkuAmari.ToString & ","
            baseline = baseline & .sunpoOkuSize.ToString & ","
            baseline = baseline & .sunpoOkuSu.ToString & ","
            baseline = baseline & .sunpoTateSize.ToString & ","
            baseline = baseline & .sunpoYokoSize.ToString & ","
            baseline = baseline & comentGL & ","
        End With
        swF.WriteLine(baseline)

        ' The last face index comes from mapO(0).ichiToshiNum, so element 0 carries the count and
        ' is itself written. With ichiToshiNum = 2, faces 0, 1 and 2 are written.
        For ix = 0 To mapO(0).ichiToshiNum


            With mapO(ix)

                baseline = "1,"
                baseline = baseline & .ichiToshiNum.ToString & ","
                baseline = baseline & .ichiYokoNum.ToString & ","
                baseline = baseline & .ichiTateNum.ToString & ","
                baseline = baseline & .ichiDepth.ToString & ","
                baseline = baseline & .ichiMene.ToString & ","
                baseline = baseline & .retuSu.ToString & ","  '配列の数
                baseline = baseline & .MasuSu.ToString & ","
                baseline = baseline & .narabiiSu.ToString & ","
                baseline = baseline & .tateyoko.ToString & ","
                swF.WriteLine(baseline)

                ' Rows are numbered from 1, so retu(0) is never written. Each row gives a "2"
                ' record with JX as its row number.
                For JX = 1 To .retuSu

                    baseline = "2,"
                    baseline = baseline & JX.ToString & ","
                    baseline = baseline & .retu(JX).narabiSu.ToString & ","
                    baseline = baseline & .retu(JX).narabiLength.ToString & ","
                    ' narabiID is written last on the "2" record, with no trailing comma.
                    baseline = baseline & .retu(JX).narabiID
                    swF.WriteLine(baseline)
                    ' The "4" record lists narabiIDVol for cells 0 to narabiSu - 1. For narabiSu =
                    ' 3 with volumes 5, 0, 7 the line is "4,5,0,7,". With narabiSu = 0 it is just
                    ' "4,".
                    baseline = "4,"
                    For lp = 0 To .retu(JX).narabiSu - 1

                        baseline = baseline & .retu(JX).narabiIDVol(lp).ToString & ","

                    Next
                    swF.WriteLine(baseline)
                Next
            End With

        Next

        'ファイルを閉じる
        swF.Close()

        subDelay(1, 1, "保存完了")
        Return 1


    End Function


    Private Sub HiGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HiGensyo()
    End Sub

    ''' <summary>
    ''' Only acts when defsGL.jobOK is set. Lowers the ratio in TextTYR by 0.1 and recomputes
    ''' TextScalY as TextScalX times that ratio. Example: TYR 1.2 and ScalX 100 give TYR "1.1" and
    ''' ScalY "110". CSng throws if either box holds non-numeric text.
    ''' </summary>
    Friend Sub HiGensyo()
        If defsGL.jobOK = False Then
            Exit Sub
        End If
        ' The "##0.#" format rounds away float error from the subtraction, keeping one decimal
        ' place.
        TextTYR.Text = (CSng(TextTYR.Text) - 0.1).ToString("##0.#")

        TextScalY.Text = (CSng(TextScalX.Text) * CSng(TextTYR.Text)).ToString("###0.#")
        subGrpDraw()

    End Sub
    ''' <summary>
    ''' 選択されている枡を削除する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButSakujo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSakujo.Click
        sakujo()
    End Sub
    ''' <summary>
    ''' Deletes every selected link. In a row mode, whole rows go through RetuSakujo. Otherwise
    ''' single cells are cleared, and their neighbours' codes are rewritten so that connected runs
    ''' stay consistent.
    ''' </summary>
    Friend Sub sakujo()

        ' selectNumG = 0 means nothing is selected, so clickedd is left as it is and no redraw
        ' happens.
        If selectNumG = 0 Then Exit Sub
        Dim backRetu As retuM

        Dim jx, M, N, Y As Integer

        For jx = 0 To LinkG.Length - 1
            If clickedd(jx) = True Then
                M = LinkG(jx).menBango
                N = LinkG(jx).retuBango
                Y = LinkG(jx).cellBango

                ' Either row mode replaces row N of face M with what RetuSakujo returns. Y is not
                ' used on this branch.
                If RadRetu.Checked Or RadHukuRetu.Checked Then

                    retuOneG = mapGL(M).retu(N)
                    backRetu = RetuSakujo(retuOneG, N)
                    mapGL(M).retu(N) = backRetu
                Else
                    retuOneG = mapGL(M).retu(N)
                    backRetu = retuOneG
                    ' An already empty cell ("0") is skipped, so its neighbours are not changed.
                    If backRetu.narabiIDA(Y) = "0" Then Continue For

                    backRetu.narabiIDA(Y) = "0"
                    backRetu.narabiIDVol(Y) = "0"

                    '右の判定
                    If Y > 0 Then

                        ' At Y-1, codes 6 and 1 are cleared, 2 becomes 3 and 7 becomes 8, the last
                        ' two with length defsGL.RtanNobi. Example: in "1223", deleting Y=2 turns
                        ' Y-1 from 2 to 3 and Y+1 from 3 to 0, giving "1300". Deleting Y=1 instead
                        ' gives "0013".
                        Select Case backRetu.narabiIDA(Y - 1)


                            Case "6"
                                backRetu.narabiIDA(Y - 1) = "0"
                                backRetu.narabiIDVol(Y - 1) = "0"
                            Case "2"
                                backRetu.narabiIDA(Y - 1) = "3"
                                backRetu.narabiIDVol(Y - 1) = defsGL.RtanNobi
                            Case "1"
                                backRetu.narabiIDA(Y - 1) = "0"
                                backRetu.narabiIDVol(Y - 1) = "0"
                            Case "7"
                                backRetu.narabiIDA(Y - 1) = "8"
                                backRetu.narabiIDVol(Y - 1) = defsGL.RtanNobi

                        End Select
                    End If

                    '左のはんていです。
                    If Y < backRetu.narabiSu - 1 Then
                        ' This runs only when Y is not the last cell (narabiSu - 1). At Y+1, codes
                        ' 3 and 8 are cleared, 2 becomes 1 and 7 becomes 6, the last two with
                        ' length defsGL.RtanNobi. Because 7 is the half form of 2 (see
                        ' ButHan_Click), its neighbour keeps its half state.
                        Select Case backRetu.narabiIDA(Y + 1)
                            Case "8"
                                backRetu.narabiIDA(Y + 1) = "0"
                                backRetu.narabiIDVol(Y + 1) = "0"
                            Case "2"
                                backRetu.narabiIDA(Y + 1) = "1"
                                backRetu.narabiIDVol(Y + 1) = defsGL.RtanNobi
                            Case "3"
                                backRetu.narabiIDA(Y + 1) = "0"
                                backRetu.narabiIDVol(Y + 1) = "0"
                            Case "7"
                                backRetu.narabiIDA(Y + 1) = "6"
                                backRetu.narabiIDVol(Y + 1) = defsGL.RtanNobi

                        End Select
                    End If
                    ' narabiIDA is the working char array, and narabiID is rebuilt from it so that
                    ' the string written by subSaveFile matches the edits.
                    backRetu.narabiID = New String(backRetu.narabiIDA)
                    mapGL(M).retu(N) = backRetu

                End If

            End If
        Next
        ' modoCHR still holds the current mode's name, so the prompt returns to that mode's text.
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"

        ' The selection is cleared before the redraw so that deleted links are not drawn as
        ' selected.
        For jx = 0 To LinkG.Length - 1
            clickedd(jx) = False
        Next
        subGrpDraw()
        chgSyukei(mapGL)
    End Sub

    ''' <summary>
    ''' Only in the single-piece or multi-piece mode, flips each selected cell between a code and
    ''' its half form: 1 with 6, 2 with 7, 3 with 8, 4 with 9. Running it twice restores the codes.
    ''' narabiIDVol is left unchanged.
    ''' </summary>
    Friend Sub ButHan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHann.Click

        If Rad1hon.Checked = True Or RadHukuHon.Checked = True Then
            Dim M, N, kazu, Y As Integer

            For kazu = 0 To LinkG.Length - 1 'linksu - 1
                If clickedd(kazu) = True Then

                    M = LinkG(kazu).menBango
                    N = LinkG(kazu).retuBango
                    Y = LinkG(kazu).cellBango

                    ' Empty cells are skipped. Codes outside 1 to 4 and 6 to 9 fall through the
                    ' Select and stay unchanged.
                    If mapGL(M).retu(N).narabiIDA(Y) = "0" Then Continue For
                    Dim temptex As Char
                    temptex = mapGL(M).retu(N).narabiIDA(Y)

                    Select Case temptex
                        Case "1"
                            mapGL(M).retu(N).narabiIDA(Y) = "6"
                        Case "2"
                            mapGL(M).retu(N).narabiIDA(Y) = "7"
                        Case "3"
                            mapGL(M).retu(N).narabiIDA(Y) = "8"
                        Case "4"
                            mapGL(M).retu(N).narabiIDA(Y) = "9"
                        Case "6"
                            mapGL(M).retu(N).narabiIDA(Y) = "1"
                        Case "7"
                            mapGL(M).retu(N).narabiIDA(Y) = "2"
                        Case "8"
                            mapGL(M).retu(N).narabiIDA(Y) = "3"
                        Case "9"
                            mapGL(M).retu(N).narabiIDA(Y) = "4"

                    End Select

                    mapGL(M).retu(N).narabiID = New String(mapGL(M).retu(N).narabiIDA)

                End If
            Next

            For kazu = 0 To LinkG.Length - 1
                clickedd(kazu) = False
            Next
            subGrpDraw()
            chgSyukei(mapGL)

        Else
            ' In other modes only a message is shown, and the selection is kept.
            subDelay(2, 1, "半割り切替えは、１本選択　してください。")
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Every mode radio handler follows this pattern. The button being unchecked clears the links
    ''' and restores offColor, and the newly checked one sets modoCHR, turns pink, prompts and
    ''' redraws. A mode switch therefore always clears the selection.
    ''' </summary>
    Private Sub RadOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadOne.CheckedChanged
        If RadOne.Checked = False Then
            LinkCLR()
            RadOne.BackColor = offColor
            Exit Sub

        End If
        ' modoCHR is also read by sakujo when it resets the prompt.
        modoCHR = "１つ　セル"
        RadOne.BackColor = System.Drawing.Color.Pink
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"
        subGrpDraw()


    End Sub

    Private Sub RadRetu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadRetu.CheckedChanged

        If RadRetu.Checked = False Then
            LinkCLR()
            RadRetu.BackColor = offColor
            Exit Sub
        End If

        RadRetu.BackColor = System.Drawing.Color.Pink
        modoCHR = "１つ　列"
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"
        subGrpDraw()


    End Sub

    Private Sub radHukusu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radHukusu.CheckedChanged
        If radHukusu.Checked = False Then
            LinkCLR()
            radHukusu.BackColor = offColor
            Exit Sub
        End If

        radHukusu.BackColor = System.Drawing.Color.Pink
        modoCHR = "複数セル"
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"

        subGrpDraw()


    End Sub
    Private Sub RadHukuRetu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadHukuRetu.CheckedChanged
        If RadHukuRetu.Checked = False Then
            LinkCLR()
            RadHukuRetu.BackColor = offColor
            Exit Sub
        End If

        RadHukuRetu.BackColor = System.Drawing.Color.Pink
        modoCHR = "複数　列"
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"

        subGrpDraw()


    End Sub
    Private Sub RadAida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadAida.CheckedChanged
        If RadAida.Checked = False Then
            LinkCLR()
            RadAida.BackColor = offColor
            Exit Sub
        End If
        modoCHR = "２つの間"
        RadAida.BackColor = System.Drawing.Color.Pink
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"
        subGrpDraw()

    End Sub

    Private Sub Rad1hon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad1hon.CheckedChanged
        If Rad1hon.Checked = False Then
            LinkCLR()
            Rad1hon.BackColor = offColor
            Exit Sub
        End If
        modoCHR = "１　本"
        Rad1hon.BackColor = System.Drawing.Color.Pink
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"

        subGrpDraw()

    End Sub
    Private Sub RadHukuhon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadHukuHon.CheckedChanged

        If RadHukuHon.Checked = False Then
            LinkCLR()
            RadHukuHon.BackColor = offColor
            Exit Sub

        End If
        modoCHR = "複数　本"
        RadHukuHon.BackColor = System.Drawing.Color.Pink
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"


        subGrpDraw()


    End Sub
#Region "JPG保存"
    ''' <summary>
    ''' Saves PictureBox1.Image as a JPEG file, suggesting the current base name with a .jpg
    ''' extension.
    ''' </summary>
    Private Sub Butjpg_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButJpg.Click

        subDelay(1, 1, "画像を、jpg　で保存します。")

        With SaveDlog1
            .Filter = "kude files (*.jpg)|*.*"
            .DefaultExt = "jpg"
            .FileName = IO.Path.GetFileNameWithoutExtension(fNameGL) & "." & .DefaultExt
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                ' DoEvents lets pending window messages run after the dialog closes, before
                ' subDelay shows its message.
                Windows.Forms.Application.DoEvents()
                subDelay(1, 1, "キャンセル　")
                Exit Sub
            End If
            .OverwritePrompt = True

            Dim backupFile As String = .FileName
            ' fNameGL loses its extension here, and subSaveFile adds ".qde" back later.
            fNameGL = IO.Path.GetFileNameWithoutExtension(.FileName)

            PictureBox1.Image.Save(backupFile, Imaging.ImageFormat.Jpeg)
            Windows.Forms.Application.DoEvents()
            subDelay(1, 1, "保存完了")

        End With

    End Sub
#End Region
#Region "コメント記入"
    Private Sub MComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CommentIn()
    End Sub

    ''' <summary>
    ''' Opens the comment editor as a single modeless FGrid in mode 0. It does nothing if one is
    ''' already visible or if ButSave is disabled.
    ''' </summary>
    Friend Sub CommentIn()

        If frmg Is Nothing Then frmg = New FGrid()

        ' An open editor is kept as it is. Only a hidden or new one is replaced by a fresh FGrid.
        If frmg.Visible = True Then
            Exit Sub
        End If

        frmg = New FGrid
        If ButSave.Enabled = False Then
            Exit Sub
        End If
        With frmg
            .Owner = Me
            .Text = "コメント　設定"
            .StartPosition = FormStartPosition.CenterParent
            .Panel1.Visible = True
            .Panel2.Visible = False
            .Panel1.Size = New Drawing.Size(407, 377)
            .Size = New Drawing.Size(407, 215)
            .Location = ButHiroi.Location
            ' intMode 0 picks comment handling in FGrid, and subComment runs before Show so that
            ' the form opens already filled.
            .intMode = 0 'コメント
            .subComment()
            If frmg.Visible = False Then .Show()

        End With

    End Sub


#End Region
    Private Sub MenuNobiYShomen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZensentakuTate()
    End Sub
    ''' <summary>
    ''' Despite its name, selects every link with zokuse &gt; 0 on a Men face whose tateyoko is
    ''' Yoko. BuYokoFo calls it.
    ''' </summary>
    Friend Sub ZensentakuTate()
        If defsGL.jobOK = False Then
            Exit Sub
        End If
        With Me
            Dim jx As Integer
            ' Checking RadHukuHon makes any previously checked mode run its LinkCLR. LinkCLR is
            ' also called here directly because no CheckedChanged fires when RadHukuHon is already
            ' checked.
            RadHukuHon.Checked = True
            LinkCLR()

            For jx = 0 To LinkG.Length - 1
                ' And does not short-circuit, so all three tests are evaluated for each link. Any
                ' link with zokuse 0 or less is never selected.
                If LinkG(jx).zokuse > 0 And LinkG(jx).GamenBetu = EnumGamen.Men And LinkG(jx).tateyoko = EnumTateyoko.Yoko Then '上面
                    clickedd(jx) = True

                End If
            Next
        End With
        subGrpDraw()

    End Sub
    Private Sub MenuNobiTShomen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZensentakuYoko()
    End Sub

    ''' <summary>
    ''' Selects links with zokuse &gt; 0 on Men faces with tateyoko Tate. ButTateFo calls it.
    ''' </summary>
    Friend Sub ZensentakuYoko()
        If defsGL.jobOK = False Then
            Exit Sub
        End If
        With Me
            Dim jx As Integer

            RadHukuHon.Checked = True
            LinkCLR()
            For jx = 0 To LinkG.Length - 1
                If LinkG(jx).zokuse > 0 And LinkG(jx).GamenBetu = EnumGamen.Men And LinkG(jx).tateyoko = EnumTateyoko.Tate Then

                    clickedd(jx) = True

                End If
            Next
        End With
        subGrpDraw()

    End Sub

    Private Sub MenuNobiHidari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZensentakuTate2()
    End Sub

    ''' <summary>
    ''' Selects links with zokuse &gt; 0 whose GamenBetu is Tate and tateyoko is Tate. ButGawaFo
    ''' calls it.
    ''' </summary>
    Friend Sub ZensentakuTate2()
        If defsGL.jobOK = False Then
            Exit Sub
        End If
        With Me
            Dim jx As Integer
            RadHukuHon.Checked = True
            LinkCLR()
            For jx = 0 To LinkG.Length - 1
                If LinkG(jx).zokuse > 0 And LinkG(jx).GamenBetu = EnumGamen.Tate And LinkG(jx).tateyoko = EnumTateyoko.Tate Then
                    clickedd(jx) = True
                End If
            Next
        End With
        subGrpDraw()

    End Sub

    ''' <summary>
    ''' Selects links with zokuse &gt; 0 whose GamenBetu is Horiz and tateyoko is Yoko. ButUeFo
    ''' calls it.
    ''' </summary>
    Friend Sub ZensentakuYoko2()
        If defsGL.jobOK = False Then
            Exit Sub
        End If
        With Me
            Dim jx As Integer

            RadHukuHon.Checked = True
            LinkCLR()
            For jx = 0 To LinkG.Length - 1
                If LinkG(jx).zokuse > 0 And LinkG(jx).GamenBetu = EnumGamen.Horiz And LinkG(jx).tateyoko = EnumTateyoko.Yoko Then

                    clickedd(jx) = True

                End If
            Next
        End With
        subGrpDraw()

    End Sub

    ''' <summary>
    ''' Admin-only. Reloads settdefs with loadMainDef, then opens FGrid in mode 2, or closes it if
    ''' it is already showing, so repeated calls toggle the form.
    ''' </summary>
    Friend Sub nameToroku()

        If defsGL.Admin = False Then

            subDelay(2, 1, "すみません、管理者用ツールです。　開けません。　")
            Exit Sub
        End If


        settdefs = loadMainDef()

        If FGrd Is Nothing Then FGrd = New FGrid()

        ' A visible FGrd is kept so that the Else branch below closes it. A hidden one is replaced
        ' by a new instance.
        If FGrd.Visible = True Then
            '開かれていれば、何もしない。
        Else
            FGrd = New FGrid
        End If
        With FGrd
            .Owner = Me
            .StartPosition = FormStartPosition.CenterParent
            .intMode = 2
            If FGrd.Visible = False Then
                .Show()
            Else
                .Close()
            End If
        End With


    End Sub

    ''' <summary>
    ''' Shared by both checkboxes. It shows a hint to drag with the left mouse button held down, and
    ''' MouseLeave clears it.
    ''' </summary>
    Private Sub ChkGenten_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ChkGenten.MouseHover, ChkKakusyuku.MouseHover

        Labcontext.Text = "マウスの左ボタンを押したまま、動かしてください。"

    End Sub

    Private Sub ChkGenten_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ChkGenten.MouseLeave, ChkKakusyuku.MouseLeave

        Labcontext.Text = ""

    End Sub
    Private Sub ButMenCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenCopy.Click
        MMenCopy_Click()

    End Sub

    Private Sub ButRetuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRetuCopy.Click
        MretuCopy_Click()

    End Sub

    Private Sub ButCellCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCellCopy.Click
        MCellCopy_Click()

    End Sub

    ''' <summary>
    ''' Insert and delete share MenZogen with no argument, so MenZogen itself decides which action
    ''' to take. GyoZogen is used the same way for rows.
    ''' </summary>
    Private Sub ButMenInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenIns.Click

        MenZogen()

    End Sub
    Private Sub ButMenDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenDel.Click
        MenZogen()
    End Sub

    Private Sub ButRetuIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRetuIns.Click
        GyoZogen()
    End Sub
    Private Sub ButRetuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRetuDel.Click
        GyoZogen()
    End Sub
    ''' <summary>
    ''' Each Fo button calls the routine whose selected tateyoko matches the button name, not the
    ''' routine's own name.
    ''' </summary>
    Private Sub ButTateFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTateFo.Click
        ZensentakuYoko()

    End Sub
    Private Sub BuYokoFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuYokoFo.Click
        ZensentakuTate()
    End Sub
    Private Sub ButUeFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUeFo.Click
        ZensentakuYoko2()

    End Sub
    Private Sub ButGawaFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButGawaFo.Click
        ZensentakuTate2()
    End Sub
    Private Sub ButNobi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNobiS.Click
        NobiSet_Click()
    End Sub
    Private Sub ButHiroi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHiroi.Click
        Mhiroi_Click()
    End Sub
    Private Sub ButToroku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButToroku.Click
        CommentIn()
    End Sub
    Private Sub ButLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLoad.Click
        FOpen_Click()
    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("保存しましたか？　閉じます", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        FSave_Click()
    End Sub


    Private Sub ButtGenjo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButGenjo.Click
        subGrpDraw()

    End Sub


    ''' <summary>
    ''' Checking ChkKakusyuku unchecks ChkGenten. Checking ChkGenten has no effect on ChkKakusyuku
    ''' here.
    ''' </summary>
    Private Sub ChkKakusyuku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkKakusyuku.CheckedChanged
        If ChkKakusyuku.Checked = True Then ChkGenten.Checked = False
    End Sub
    ''' <summary>
    ''' Closes the form only after OK in the confirmation box, showing a farewell message first.
    ''' </summary>
    Friend Sub Syuryo()

        If MsgBox("終了します、よろしいですか？　", MsgBoxStyle.OkCancel, "終わり") = MsgBoxResult.Cancel Then

            Exit Sub
        End If

        subDelay(1, 2, "　  おしまいやでね　")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Every debug text box and Panel5 shows or hides with ChkDEB.
    ''' </summary>
    Private Sub ChkDev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDEB.CheckedChanged
        TextMX.Visible = Me.ChkDEB.Checked
        TextMY.Visible = Me.ChkDEB.Checked
        TextBar.Visible = Me.ChkDEB.Checked
        Textnarabi.Visible = Me.ChkDEB.Checked
        Textnarabi2.Visible = Me.ChkDEB.Checked
        TextMapGL.Visible = Me.ChkDEB.Checked
        TextNoB.Visible = Me.ChkDEB.Checked
        Panel5.Visible = Me.ChkDEB.Checked
        TextNoA.Visible = Me.ChkDEB.Checked

    End Sub

    ''' <summary>
    ''' e.KeyData includes modifier keys, so only unmodified letters match. V inserts, X deletes,
    ''' and the other letters select a mode radio button, which runs its CheckedChanged handler.
    ''' </summary>
    Private Sub Frmdtl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyData

            Case Keys.V
                sonyu()

            Case Keys.X
                sakujo()

            Case Keys.Q
                Rad1hon.Checked = True

            Case Keys.W
                RadAida.Checked = True

            Case Keys.R
                RadRetu.Checked = True

            Case Keys.A
                RadOne.Checked = True

            Case Keys.S
                radHukusu.Checked = True

            Case Keys.D
                RadHukuRetu.Checked = True

            Case Keys.F
                RadHukuHon.Checked = True

            ' T and U are matched but do nothing.
            Case Keys.T, Keys.U

        End Select

    End Sub
    Private Sub subUndoStay(ByRef zentaiL As zentaiM, ByRef mapL() As mapM, ByRef undoo() As undoM _
                            , ByVal bango As Integer)


    End Sub
    ''' <summary>
    ''' Scans entries 1 to onePP(0).ENobi and raises MaxHaba (tateyoko 0) or MaxTaka (any other
    ''' tateyoko) to the largest nagasaKei found. The ByRef inputs act as starting floors: MaxHaba 0
    ''' with lengths 300 and 450 ends at 450. Element 0 only holds the count and is not scanned.
    ''' </summary>
    Private Sub subOokisa(ByVal onePP() As mapM, ByRef MaxHaba As Integer, ByRef MaxTaka As Integer)

        Dim jx As Integer = 0
        For jx = 1 To onePP(0).ENobi

            With onePP(jx)
                If .tateyoko = 0 Then
                    MaxHaba = CInt(Math.Max(MaxHaba, .nagasaKei))
                Else
                    MaxTaka = CInt(Math.Max(MaxTaka, .nagasaKei))

                End If
            End With

        Next

    End Sub
End Class
