' Runs the design form: on load it builds a starting map with set1stMap or opens a saved file,
' fits the drawing scale in MKGrph and draws. The menu and button handlers edit the shared mapGL
' array, either in place or by replacing it with a helper's result, then redraw with subGrpDraw
' and pass the map to chgSyukei. Selection flows through LinkG, the clickedd flags and selectNumG,
' and most commands do nothing while selectNumG is 0 or defsGL.jobOK is False. mapGL(0) carries
' the counts (ichiMene, ichiTateNum, ichiYokoNum) that bound the face, row and horizontal
' navigation buttons, so the resizing commands refresh those counts after every change.
Partial Public Class Frmdtl
	Inherits System.Windows.Forms.Form

	'----------------------------------------------------
	'----------------------------------------------------------------------------------------------------------
	Private Sub Formdtl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Text = "9De10サポーター V6 " & Versio & "  Ver. " & kigen & " R6"
		onColor = Color.Pink
		' KeyPreview lets the form see key presses before the focused control does.
		Me.KeyPreview = True
		' loadDone is set True again at the end of this handler, and also by FOpen_Click and
		' MKGrph.
		loadDone = False
		fNameGL = "FstFile. qde"
		TextCellSize.Text = defsGL.RcellHaba.ToString
		PanelNavi.Visible = True
		PanelNavi.Enabled = True
		'---------------------------
		ChkDEB.Visible = bolDebug
		' ChkDEB is shown only when bolDebug is True, and these diagnostic boxes follow whether it
		' is checked at load time.
		TextMX.Visible = ChkDEB.Checked
		TextMY.Visible = ChkDEB.Checked
		TextBar.Visible = ChkDEB.Checked
		Textnarabi.Visible = ChkDEB.Checked
		Textnarabi2.Visible = ChkDEB.Checked
		TextNoB.Visible = ChkDEB.Checked
		Panel5.Visible = ChkDEB.Checked
		TextNoA.Visible = ChkDEB.Checked
        CombGaku.Text = defsGL.TkinGaku.ToString
        ' The default length RtanNobi seeds both length lists; NobiSet_Click later adds entered
        ' values through subcombadd.
        ComBShi.Items.Add(defsGL.RtanNobi)
        ComBSyu.Items.Add(defsGL.RtanNobi)
		'-----------------------------------
		If openmodeG = 0 Then
			If loadDone = False Then
				'------データ格納-------------------------
				Call set1stMap(zentaiGL, mapGL, inttateStartG)
			End If
		Else
			If FOpen_Click() = False Then Me.Close()
		End If

		' The face, row and horizontal counters restart at 1, the lowest value their navigation
		' buttons allow.
		TextMen.Text = "1"
		TextRetu.Text = "1"
		TextHoriz.Text = "1"
		MKGrph()
		PanelNavi.Enabled = True
		ButSave.Enabled = True
		loadDone = True
		' selectNumG is set to 1 because most commands and every navigation button exit while it
		' is 0.
		selectNumG = 1
	End Sub

	Friend Sub sub2Set()
		' Raising both jobOK flags opens the commands that test defsGL.jobOK; DoEvents lets
		' pending window messages run before the scale is rebuilt and drawn.
		defsGL.jobOK = True
		zentaiGL.jobOK = True
		Application.DoEvents()
		MKGrph()
		PanelNavi.Enabled = True
	End Sub

	Friend Sub Mhiroi_Click()
		' Advancing with tonext2 needs both an active job and an enabled save button.
		If (defsGL.jobOK = False) Then Exit Sub
		If ButSave.Enabled = False Then Exit Sub
		Call tonext2(zentaiGL, mapGL)
	End Sub

	Friend Function FOpen_Click() As Boolean
		' subOpenFile returning 0 is reported as a cancel and makes FOpen_Click return False,
		' which the load handler turns into closing the form.
		If subOpenFile(mapGL) = 0 Then
			Application.DoEvents()
			subDelay(1.0F, 1, "キャンセル　")
			Return False
		End If

		Application.DoEvents()
		subDelay(1.0F, 1, "読み込み　完了")
		loadDone = True
		ButSave.Enabled = True
		TextRetu.Text = "1"
		TextMen.Text = "1"
		TextHoriz.Text = "1"
		' sub2Set reopens jobOK and reruns MKGrph, so the opened map is drawn with a freshly
		' fitted scale.
		sub2Set()
		Me.Text = "クデジュウ　設計サポーター  " & kigen & "  >> " & fNameGL
		Return True
	End Function

	'--------------------------------
	Friend Sub MKfolder()
		With FBrowser1
			.Description = "フォルダーの作成"
			.SelectedPath = fFolderGL
			.ShowNewFolderButton = True
			' A cancelled dialog leaves savePathG as it was.
			If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
				subDelay(1.0F, 1, "キャンセル　")
				Exit Sub
			Else
				savePathG = .SelectedPath
			End If
		End With
		subDelay(2.0F, 3, "保存フォルダ： " & savePathG)
		Exit Sub
	End Sub

	'----------------------------------
	Friend Sub FSave_Click()
		If defsGL.jobOK = False Then Exit Sub
		' subSaveFile returning 0 is shown as a cancel and leaves the title unchanged; otherwise
		' the title shows fNameGL.
		If subSaveFile(mapGL) = 0 Then
			Application.DoEvents()
			subDelay(1.0F, 1, "キャンセル　")
			Exit Sub
		Else
			subDelay(1.0F, 1, "保存完了")
			Me.Text = "クデジュウ　設計サポーター " & kigen & "  >> " & fNameGL
		End If
	End Sub

	'----------------------------------
	Friend Sub MretuCopy_Click()
		If defsGL.jobOK = False Then Exit Sub
		If selectNumG = 0 Then Exit Sub
		' The prompt warns that every row before this one is cleared and made equal to it; Cancel
		' returns before mapGL is touched.
		If MsgBox("これより手前の位置は全てクリアーされ、この列　と同じになります。よろしいですか？", MsgBoxStyle.OkCancel, "確認") = vbCancel Then
			subDelay(1.0F, 2, "　キャンセルです。　")
			Exit Sub
		End If
		' retuCopy returns a whole map that replaces mapGL before the redraw and before chgSyukei
		' receives it.
		mapGL = retuCopy(mapGL, LinkG, selectNumG)
		subGrpDraw()
		chgSyukei(mapGL)
	End Sub

	'----------------------------------
	Friend Sub MCellCopy_Click()
		If defsGL.jobOK = False Then Exit Sub
		If selectNumG = 0 Then Exit Sub
		If MsgBox("これより手前のセルは全てクリアーされ、このセルと同じになります。よろしいですか？", MsgBoxStyle.OkCancel, "確認") = vbCancel Then
			subDelay(1.0F, 2, "　キャンセルです。　")
			Exit Sub
		End If
		' Same flow as MretuCopy_Click, at cell level through cellCopy.
		mapGL = cellCopy(mapGL, LinkG, selectNumG)
		subGrpDraw()
		chgSyukei(mapGL)
	End Sub

	'----------------------------------
	Friend Sub MMenCopy_Click()
		If defsGL.jobOK = False Then Exit Sub
		If selectNumG = 0 Then Exit Sub
		If MsgBox("これより手前は全てクリアーされ、この面と同じになります。よろしいですか？", MsgBoxStyle.OkCancel, "確認") = vbCancel Then
			subDelay(1.0F, 2, "　キャンセルです。　")
			Exit Sub
		End If
		' Clone gives mapGL its own array, a shallow copy of the one menCopy returned.
		mapGL = menCopy(mapGL, LinkG, selectNumG).Clone
		subGrpDraw()
		chgSyukei(mapGL)
	End Sub

	'------------------------------------//
	Friend Sub NobiSet_Click()
		Dim h As Integer, ban As Integer

		' With nothing selected there is no row to apply the lengths to.
		select case selectNumG
		case 0
			exit Sub
		end select
		' Both list texts must pass IsNumeric; CInt then rounds halves to even, so 12.5 becomes 12
		' and 13.5 becomes 14.
		If Not (IsNumeric(ComBShi.Text) And IsNumeric(ComBSyu.Text)) Then
			subDelay(1.0F, 1, "数値だけを受け付けます")
			Exit Sub
		End If

		h = 0
		' Each clicked link gets the chosen lengths applied to the whole row it belongs to.
		For h = 0 To LinkG.Length - 1 Step 1
	        If (clickedd(h) = True) Then
				ban = LinkG(h).menBango
				Dim ban2 As Integer = LinkG(h).retuBango
				If RadRetu.Checked Or RadHukuRetu.Checked Then
					'-----------------列一括-------
					subNobiSet(mapGL(ban).retu(ban2), CInt(ComBShi.Text), Cint(ComBSyu.Text))
				Else
					'-------------------------------------
					subNobiSet(mapGL(ban).retu(ban2), CInt(ComBShi.Text), Cint(ComBSyu.Text))
				End If
			End If
		Next
		' The clicked flags are left set here, unlike in sonyu, so the same links stay selected
		' for the next command.
		Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"
		ViewtextBox(LinkG(selectNumG))
		chgSyukei(mapGL)
		' The entered lengths go to subcombadd so they can be offered again in the lists.
		subcombadd(ComBShi, ComBShi.text)
		subcombadd(ComBSyu, ComBSyu.text)
	End Sub

    '---------------------ここからが地を継ぐ計算-------------------------------------
    Private Sub ButSonyu_Click(sender As System.Object, e As System.EventArgs) Handles ButSonyu.Click
        sonyu()
    End Sub

    ''' <summary>
    ''' In row mode (RadRetu or RadHukuRetu) each clicked row is rebuilt by RetuReset; in cell mode
    ''' the clicked cell and its two neighbours get new narabiIDA codes and narabiIDVol lengths.
    ''' </summary>
    Friend Sub sonyu()
        Dim retu2Nayo As New retuM
        Dim h As Integer, wa As Integer   '範囲の内か判定値
        Dim ichiNayo As Integer  'ds
        Dim mae_ch As Char, ato_ch As Char '前右
        '-------------------------------------
        Select Case selectNumG
            Case 0
                Exit Sub
        End Select

        h = 0
        ' Link 0 is scanned here too, whereas ButCut_Click starts at 1.
        For h = 0 To LinkG.Length - 1 Step 1
            If (clickedd(h) = True) Then
                wa = LinkG(h).menBango
                Dim retuBan As Integer = LinkG(h).retuBango
                ichiNayo = LinkG(h).cellBango
                If RadRetu.Checked Or RadHukuRetu.Checked Then
                    '-----------------列一括-------
                    retuOneG = mapGL(wa).retu(retuBan)
                    ' The row is first placed in the shared retuOneG, then RetuReset rebuilds it
                    ' for retuBan and the result is stored back.
                    retu2Nayo = RetuReset(retuOneG, retuBan)
                    mapGL(wa).retu(retuBan) = retu2Nayo
                Else
                    '----------------------------------------------
                    retuOneG = mapGL(wa).retu(retuBan)
                    ' Cells already coded '2' or '7' are left untouched, so clicking one again
                    ' changes nothing in that row.
                    retu2Nayo = retuOneG
                    '一個もどし、一個先送りがない場合のみ
                    If retu2Nayo.narabiIDA(ichiNayo) <> "2"c And retu2Nayo.narabiIDA(ichiNayo) <> "7"c Then

                        '------先の点検-------------
                        mae_ch = "0"c
                        ' The clicked cell becomes '7' with RtanNobi when its left neighbour is
                        ' '8' or its right neighbour is '6', otherwise '2' with RcellHaba; at
                        ' index 0, and on the last index unless the left neighbour is '8', the
                        ' cell itself keeps its code.
                        If ichiNayo > 0 Then
                            mae_ch = retu2Nayo.narabiIDA(ichiNayo - 1)
                            If mae_ch = "8"c Then
                                retu2Nayo.narabiIDA(ichiNayo) = "7"c
                                retu2Nayo.narabiIDVol(ichiNayo) = defsGL.RtanNobi   'ds
                            ElseIf ichiNayo < retu2Nayo.narabiSu - 1 Then
                                Dim ato_ch2 As Char = retu2Nayo.narabiIDA(ichiNayo + 1)
                                If ato_ch2 = "6"c Then
                                    retu2Nayo.narabiIDA(ichiNayo) = "7"c
                                    retu2Nayo.narabiIDVol(ichiNayo) = defsGL.RtanNobi   'ds
                                Else
                                    retu2Nayo.narabiIDA(ichiNayo) = "2"c
                                    retu2Nayo.narabiIDVol(ichiNayo) = defsGL.RcellHaba   'ds
                                End If
                            End If
                        End If

                        '-------ひとつ前の処理------------------------
                        If ichiNayo > 0 Then
                            ' The left neighbour is joined: '0' becomes '1' with RtanNobi (or '6'
                            ' when the clicked cell is now '7'), '3' becomes '2' and '8' becomes
                            ' '7', both with RcellHaba.
                            mae_ch = retu2Nayo.narabiIDA(ichiNayo - 1)
                            Select Case mae_ch
                                Case "0"c
                                    retu2Nayo.narabiIDA(ichiNayo - 1) = "1"c
                                    retu2Nayo.narabiIDVol(ichiNayo - 1) = defsGL.RtanNobi   'ds
                                    If retu2Nayo.narabiIDA(ichiNayo) = "7"c Then retu2Nayo.narabiIDA(ichiNayo - 1) = "6"c
                                Case "3"c
                                    retu2Nayo.narabiIDA(ichiNayo - 1) = "2"c
                                    retu2Nayo.narabiIDVol(ichiNayo - 1) = defsGL.RcellHaba   'ds
                                Case Else
                                    If mae_ch = "8"c Then
                                        retu2Nayo.narabiIDA(ichiNayo - 1) = "7"c
                                        retu2Nayo.narabiIDVol(ichiNayo - 1) = defsGL.RcellHaba   'ds
                                    End If
                            End Select
                        End If
                        '---------------------------------
                        If ichiNayo < retu2Nayo.narabiSu - 1 Then
                            ' Mirror rule on the right: '0' becomes '3' (or '8' beside a '7'), '1'
                            ' becomes '2' and '6' becomes '7'. Traced on row "000" with cell 1
                            ' clicked: the cell becomes '2', the left '0' becomes '1', the right
                            ' '0' becomes '3', giving "123".
                            ato_ch = retu2Nayo.narabiIDA(ichiNayo + 1)
                            Select Case ato_ch
                                Case "0"c
                                    retu2Nayo.narabiIDA(ichiNayo + 1) = "3"c
                                    retu2Nayo.narabiIDVol(ichiNayo + 1) = defsGL.RtanNobi   'ds
                                    If retu2Nayo.narabiIDA(ichiNayo) = "7"c Then retu2Nayo.narabiIDA(ichiNayo + 1) = "8"c
                                Case "1"c
                                    retu2Nayo.narabiIDA(ichiNayo + 1) = "2"c
                                    retu2Nayo.narabiIDVol(ichiNayo + 1) = defsGL.RcellHaba   'ds
                                Case Else
                                    If ato_ch = "6"c Then
                                        retu2Nayo.narabiIDA(ichiNayo + 1) = "7"c
                                        retu2Nayo.narabiIDVol(ichiNayo + 1) = defsGL.RcellHaba   'ds
                                    End If
                            End Select
                        End If
                        '----------------------------------
                        If retu2Nayo.narabiIDA(0) = "2"c Then retu2Nayo.narabiIDA(0) = "1"c : retu2Nayo.narabiIDVol(0) = defsGL.RtanNobi
                        ' With the line above, a '2' left on the first or last cell is turned into
                        ' '1' or '3' with RtanNobi, so after a cell insert the row does not start
                        ' or end with '2'.
                        If retu2Nayo.narabiIDA(retu2Nayo.narabiSu - 1) = "2"c Then retu2Nayo.narabiIDA(retu2Nayo.narabiSu - 1) = "3"c : retu2Nayo.narabiIDVol(retu2Nayo.narabiSu - 1) = defsGL.RtanNobi
                        ' narabiID is rebuilt from the char array so the string matches the edited
                        ' codes.
                        retu2Nayo.narabiID = New String(retu2Nayo.narabiIDA)

                        '-------------------------
                        mapGL(wa).retu(retuBan) = retu2Nayo
                    End If
                End If
            End If
        Next
        Labcontext.Text = modoCHR & "　--選択中 画面の材をクリックしてください。"
        '-------clickをクリアーー-------------
        For h = 0 To LinkG.Length - 1 Step 1
            ' All clicks are cleared so the next command starts with no selection.
            clickedd(h) = False
        Next
        subGrpDraw()
        chgSyukei(mapGL)
    End Sub

    '-------------------================
    Friend Sub GyoZogen()
        Dim np As Integer  '
        Dim mn As Integer  '面ナンバー --用
        Dim ky As Integer  '行ナンバー --選択
        Dim sunpoTemp As mapM
        '-------------------------------------

        If defsGL.jobOK = False Then Exit Sub
        If selectNumG = 0 Then Exit Sub
        '--------------------------------------------------
        If LinkG(selectNumG).tateyoko = EnumTateyoko.Tate Then
            ' End rows, number 1 and size minus 1, cannot be added or removed. The limit is the
            ' horizontal count when tateyoko is 1 and the vertical count otherwise.
            If LinkG(selectNumG).retuBango = 1 Or LinkG(selectNumG).retuBango = zentaiGL.sizeYokosu - 1 Then
                subDelay(1.0F, 2, "端部は増減できません")
                Exit Sub
            End If
        Else
            If LinkG(selectNumG).retuBango = 1 Or LinkG(selectNumG).retuBango = zentaiGL.sizeTatesu - 1 Then
                subDelay(1.0F, 2, "端部は増減できません")
                Exit Sub
            End If
        End If
        '-----------------------------------------------------
        Dim re2 As DialogResult = CType(subKikuZogen("縦/横の増/減です。"), DialogResult)
        Select Case re2
            Case DialogResult.Cancel
                Exit Sub
            Case DialogResult.Yes
                mapGL = subIncrese(mapGL, LinkG, selectNumG)
            Case DialogResult.No
                mapGL = subDecrese(mapGL, LinkG, selectNumG)
        End Select
        '把握基本-----------------------------
        ky = mapGL(0).narabiiSu
        mn = 0
        np = 0
        For mn = 1 To ky Step 1
            For np = 1 To 100 Step 1      '通り
                mapGL(mn).retu(np) = subchkRetu(mapGL(mn).retu(np), 1)
            Next
        Next
        '最大をもとめる --------------------
        For Each sunpoTemp In mapGL
            ' Sizes are re-derived from retuSu, mapGL(0) included: for each orientation the last
            ' map with retuSu above 0 wins and the size is one more, so retuSu 5 gives sizeYokosu
            ' 6 and rows 1 and 5 become the end rows refused above.
            If sunpoTemp.tateyoko = EnumTateyoko.Tate Then
                If sunpoTemp.retuSu > 0 Then
                    zentaiGL.sizeYokosu = sunpoTemp.retuSu + 1
                    mapGL(0).ichiTateNum = sunpoTemp.retuSu
                End If
            Else
                If sunpoTemp.retuSu > 0 Then
                    zentaiGL.sizeTatesu = sunpoTemp.retuSu + 1
                    mapGL(0).ichiYokoNum = sunpoTemp.retuSu
                End If
            End If
        Next

        ViewtextBox(LinkG(selectNumG))
        LinkCLR()
        subGrpDraw()  'ー
        chgSyukei(mapGL)
    End Sub

	Friend Sub MenZogen()
		If defsGL.jobOK = False Then Exit Sub
		If selectNumG = 0 Then Exit Sub
		' The front face, the last one, has no partner, so like the end rows it is refused.
		If LinkG(selectNumG).menBango = zentaiGL.sizeMenSu Then
			subDelay(1.0F, 2, "端部は増減できません")
			Exit Sub
		End If
		'-----------------------------------------------------
		Dim re2 As DialogResult = CType(subKikuZogen("面・奥行きの増/減です。"), DialogResult)
		Select Case re2
			Case DialogResult.Cancel
				Exit Sub
			Case DialogResult.Yes
				Call subMenZoka(mapGL, LinkG, selectNumG, re2, zentaiGL, mapGL)
			Case DialogResult.No
				Call subMenGenSyo(mapGL, LinkG, selectNumG, re2, zentaiGL, mapGL)
		End Select
		'----------------------
		zentaiGL.sizeMenSu = mapGL.Length - 1
		mapGL(0).ichiMene = mapGL.Length - 1
		' Same re-derivation of the row counts as in GyoZogen, since the helpers may change
		' retuSu.
		For Each sunpoTem As mapM In mapGL
			If sunpoTem.tateyoko = EnumTateyoko.Tate Then
				If sunpoTem.retuSu > 0 Then
					zentaiGL.sizeYokosu = sunpoTem.retuSu + 1
					mapGL(0).ichiTateNum = sunpoTem.retuSu
				End If
			Else
				If sunpoTem.retuSu > 0 Then
					zentaiGL.sizeTatesu = sunpoTem.retuSu + 1
					mapGL(0).ichiYokoNum = sunpoTem.retuSu
				End If
			End If
		Next
        ' A removal takes away the pair that holds the selected cell, so only an addition shows it.
        If re2 = DialogResult.Yes Then ViewtextBox(LinkG(selectNumG))
        LinkCLR()
        subGrpDraw()  'ー
		chgSyukei(mapGL)
	End Sub

	'-----------------------------------------------------------------------
	Friend Sub ButCut_Click(sender As System.Object, e As System.EventArgs) Handles ButCut.Click
		If selectNumG = 0 Then Exit Sub
		Dim i As Integer      'カウンタ
		Dim wa As Integer
		Dim ichiNayo As Integer  'ds
		Dim lenG As Integer
		' Only one-cell (RadOne) and multi-cell (radHukusu) modes are accepted; both scan the same
		' range, and row modes get a message instead.
		If RadOne.Checked Then
			' In one-cell and multi-cell mode every link from 1 on is scanned.
			lenG = LinkG.Length - 1
		ElseIf radHukusu.Checked Then
			lenG = LinkG.Length - 1
		Else
			subDelay(1.0F, 1, "1セル、複数セルモードにしてください")
			Exit Sub
		End If
		' Link 0 is skipped here.
		For i = 1 To lenG Step 1
			If clickedd(i) = True Then
				wa = LinkG(i).menBango
				Dim retuBan As Integer = LinkG(i).retuBango
				ichiNayo = LinkG(i).cellBango
				Dim retuKiri As retuM = mapGL(wa).retu(retuBan)
				With retuKiri
					' Each press toggles '2' to '4' (length 40.4) and back to '2' (80), and '7' to
					' '9' (39.39) and back to '7' (80). The second test cannot undo the first
					' because '4' and '2' never match '7' or '9', and since clicks stay set,
					' pressing again flips the same cells back.
					If (.narabiIDA(ichiNayo) = "2"c) Then
						.narabiIDA(ichiNayo) = "4"c : .narabiIDVol(ichiNayo) = 40.4
					ElseIf .narabiIDA(ichiNayo) = "4"c Then
						.narabiIDA(ichiNayo) = "2"c : .narabiIDVol(ichiNayo) = 80
					End If
					If (.narabiIDA(ichiNayo) = "7"c) Then
						.narabiIDA(ichiNayo) = "9"c : .narabiIDVol(ichiNayo) = 39.39
					ElseIf .narabiIDA(ichiNayo) = "9"c Then
						.narabiIDA(ichiNayo) = "7"c : .narabiIDVol(ichiNayo) = 80
					End If
					' narabiID is rebuilt so the string matches the toggled codes.
					.narabiID = (New String(.narabiIDA))
                End With
                ' The edited row is stored back into mapGL, as sonyu also does.
                mapGL(wa).retu(retuBan) = retuKiri
            End If
		Next
		subGrpDraw()
		chgSyukei(mapGL)
	End Sub

	Friend Sub ButMae_Click(sender As System.Object, e As System.EventArgs) Handles Butmae.Click
        If mapGL Is Nothing Then Exit Sub
        If selectNumG = 0 Then Exit Sub
        ' "/" divides as a decimal, so the face advances while it is at most half of ichiMene:
        ' with ichiMene 7 the limit is 3.5 and the counter stops at 4.
        If CInt(TextMen.Text) > mapGL(0).ichiMene / 2 Then
            Exit Sub
        Else
            TextMen.Text = (CInt(TextMen.Text) + 1).ToString    'ー-
            SelMenGL = CInt(TextMen.Text)
            ' Changing face resets selectNumG to 1 and clears the links with LinkCLR before the
            ' redraw.
            selectNumG = 1  'ー-
            LinkCLR()
            subGrpDraw()
        End If
    End Sub
    '------------------------------------------
    Friend Sub ButOku_Click(sender As System.Object, e As System.EventArgs) Handles ButOku.Click
        If selectNumG = 0 Then Exit Sub
        ' The face counter never goes below 1.
        If CInt(TextMen.Text) >= 2 Then                      '下限
            TextMen.Text = CStr(CInt(TextMen.Text) - 1)               'ー  

            SelMenGL = CInt(TextMen.Text)
            selectNumG = 1      'ー
            LinkCLR()
            subGrpDraw()
        End If
    End Sub

    '------------------------------------------
    Friend Sub ButMae2_Click(sender As System.Object, e As System.EventArgs) Handles ButMae2.Click
        If selectNumG = 0 Then Exit Sub
        If mapGL Is Nothing Then Exit Sub

        ' The row counter stays between 1 and mapGL(0).ichiTateNum, which GyoZogen and MenZogen
        ' refresh; unlike the face buttons, selectNumG is kept.
        If CInt(TextRetu.Text) < mapGL(0).ichiTateNum Then
            TextRetu.Text = CStr(CInt(TextRetu.Text) + 1)
            SelTateGL = CInt(TextRetu.Text)
            LinkCLR()
            subGrpDraw()
        End If
    End Sub
    '--------------------------------------------
    Friend Sub ButOku2_Click(sender As System.Object, e As System.EventArgs) Handles ButOku2.Click
        If selectNumG = 0 Then Exit Sub
        If CInt(TextRetu.Text) >= 2 Then
            TextRetu.Text = CStr(CInt(TextRetu.Text) - 1)        'ー-
            SelTateGL = CInt(TextRetu.Text)
            LinkCLR()
            subGrpDraw()
        End If
    End Sub
    '------------------------------------
    Friend Sub ButHorF_Click(sender As System.Object, e As System.EventArgs) Handles ButHorF.Click
        If mapGL Is Nothing Then Exit Sub
        If selectNumG = 0 Then Exit Sub
        ' The horizontal counter stays between 1 and mapGL(0).ichiYokoNum.
        If CInt(TextHoriz.Text) < mapGL(0).ichiYokoNum Then                      '上限ー
            TextHoriz.Text = (CInt(TextHoriz.Text) + 1).ToString
            SelHorizGL = CInt(TextHoriz.Text)
            LinkCLR()
            subGrpDraw()
        End If
    End Sub
    '--------------------------------------
    Friend Sub ButHorB_Click(sender As System.Object, e As System.EventArgs) Handles ButHorB.Click
        If selectNumG = 0 Then Exit Sub
        If CInt(TextHoriz.Text) >= 2 Then                       '下限
            TextHoriz.Text = (CInt(TextHoriz.Text) - 1).ToString   '*
            SelHorizGL = CInt(TextHoriz.Text)
            LinkCLR()
            subGrpDraw()
        End If
    End Sub

    '-----------------------------------------------
    Friend Sub MKGrph()
        Dim ss As Single

        ' ss is the larger design dimension, the basis of the fitted scale.
        ss = Math.Max(zentaiGL.sunpoYokoSize, zentaiGL.sunpoTateSize)
        With iniPlot
            .w = PictureBox1.Width
            .h = PictureBox1.Height
            ' An ss below the larger picture dimension is replaced by 1.2 times that dimension,
            ' which also keeps ss above zero for an empty design as long as the picture box has a
            ' size.
            If ss < Math.Max(.w, .h) Then ss = CSng(Math.Max(.w, .h) * 1.2)

            ' For a 600 by 400 picture and a 3000 by 2000 design, ss is 3000, X scale 600·50/3900
            ' ≈ 7.7 and Y scale 400·70/3900 ≈ 7.2.
            TextScalX.Text = (.w * 50 / (ss * 1.3)).ToString("0.0")
            TextScalY.Text = (.h * 70 / (ss * 1.3)).ToString("0.0")

            TextIdoX.Text = "800"
            TextIdoY.Text = "800"
            ' CInt rounds, so with ss 3000 PosX is CInt(0.2) = 0 and PosY is CInt(0.67) = 1.
            TextPosX.Text = CStr(CInt(600 / ss))
            TextPosY.Text = CStr(CInt(2000 / ss))
            ' A scale that formats to "0.0" is raised to 0.0001, so ex and ey stay positive.
            If CSng(TextScalX.Text) < 0.0001 Then TextScalX.Text = " 0.0001"
            If CSng(TextScalY.Text) < 0.0001 Then TextScalY.Text = "0.0001"

            ' ex and ey are read back from the text boxes, so they carry the one-decimal rounding
            ' shown on screen; 7.7 gives ex 0.077.
            .ex = CSng(TextScalX.Text) / 100
            .ey = CSng(TextScalY.Text) / 100
        End With
        loadDone = True
        '-----------------------------------------------
        subGrpDraw()

    End Sub

    '--------------------------------------
    Private Sub setPB1(ByRef iniplo As pictSet)

        ' Copies the origin and offset boxes into genGL and into the pictSet passed ByRef, so
        ' genGL and iniplo.genten get the same point; CInt throws if a box holds non-numeric text.
        genGL.X = CInt(TextIdoX.Text) '*
        genGL.Y = CInt(TextIdoY.Text)
        iniplo.ofsX = CInt(TextPosX.Text)
        iniplo.ofsY = CInt(TextPosY.Text)
        iniplo.genten.X = CInt(TextIdoX.Text)
        iniplo.genten.Y = CInt(TextIdoY.Text)

    End Sub

End Class
