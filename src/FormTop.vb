''' <summary>
''' Start-up window that collects the overall size of a new design and opens the editor form, either
''' fresh or for loading. The size can be entered in millimetres (chkZenSize derives the cell
''' counts) or as cell counts (chkCellsu derives the millimetres); the two check boxes are kept
''' mutually exclusive. Both paths write the shared zentaiGL record and set its jobOK flag, which
''' ButStart_Click reads before it copies the step counts into defsGL and shows the editor modally.
''' One editor instance is reused for every start or load and is disposed only when this window
''' closes.
''' </summary>
Public Class FormTop
    ''' <summary>
    ''' Single editor instance kept for the life of this window; a form shown with ShowDialog is
    ''' hidden rather than disposed when closed, so it can be shown again.
    ''' </summary>
    Dim ftop As New Frmdtl
    Private Sub FormTop_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The title joins the global Versio and kigen values into a fixed caption.
        Me.Text = "9De10サポーター V5 " & Versio & "  Ver. " & kigen & " R6"

        ' The step-count spinners start from the shared defaults; ButStart_Click copies them back
        ' into defsGL.
        NuUpDT.Value = defsGL.tobiT
        NuUpDY.Value = defsGL.tobiY
        Me.Size = New Size(950, 610)
        RadSTate.Checked = True
        ' The usage text mixes vbCr and vbLf breaks and includes a few empty lines, which only
        ' affect spacing.
        RTextUserge.Text = "使い方" & vbCr & vbCr & "  " & vbCr & _
        "１，始まりは、新規に製作、または、既存の読み込みで、開始します。" & vbCr & _
        "２，新規画面は、　右側の設定で、初期の全体サイズを、おおよそに設定してください。" & vbCr & _
         "　　種類の方法で、全体サイズを設定します。壁寸法から計算(mm)か、セル数から計算　を指定します。" & vbCr & _
         "　　どちらを入れても、全体寸法　と　セル数を表示します。" & vbCr & _
         "　　開始ボタン　を押してください。そのサイズで初期画面が表示されます。" & vbCr & _
         "　　サイズは何度でも変えられますが、「開始ボタン」　を押すたび初期画面になります。" & vbCr & _
         "　　とび数　は、初期にいくつ飛びに材を配置するかを指定します。" & vbCr & _
        "" & vbCr & _
        "３、編集:画面のセルをクリックして、Xキー　か　Vキーを押す。または、配置、消去をクリックしてください。" & vbCr & _
        "" & vbCr & _
        vbLf & _
        vbCr & _
        "　対称セルの選択は、1列、1セル、2セル間、1本、複数セル、複数列　のモードがキーボードで換わります。" & vbCr & _
        "４，設計、編集は、組手什を実際に組むように下から１面ずつ面ごとに配置します。" & vbCr & _
        "　　面、行列の増加、減少は、全体のセル数を増減します。" & vbCr & _
        "" & vbCr & _
        "５，編集中の面を、奥から手前に向かう方向に限って、同じ状態に複製できます。" & vbCr & _
        "　　最初の面で材の配置を行い、その面を手前へコピーしてください。" & vbCr & _
        "" & vbCr & _
        "６，木拾い/印刷　ボタンで、必要な材の長さと本数を表示します。印刷、イメージ表示が出来ます。" & vbCr & _
        "" & vbCr & _
         "７，移動：画面をクリックします。マウスの左ボタンを押したまま、動かします。" & vbCr & _
         "　マウスが枠の外へ移動すると移動が解除されます。" & vbCr & _
         "　　拡大、縮小は上段のメニューバーから行います。" & vbCr & _
        "" & vbCr
        Me.Labcontext.Text = "全体サイズを決めて、初期のセットをしてください。"
        ' The shared drawing colours and brushes are set once here, before any editor is opened.
        mtxColorG = Color.Black
        baseColorG = Color.White
        SelColorG = Color.Pink
        lineColorG = Color.Gray
        filColorG = Brushes.Brown
        HanColorG = Brushes.BurlyWood
        Call subKihonKukei(kihonSqG)
        ' A 3D border marks the group the user types into and a flat border marks the computed
        ' group; the check box handlers swap these styles.
        TextZenhaba.BorderStyle = BorderStyle.Fixed3D
        TextZenTakasa.BorderStyle = BorderStyle.Fixed3D
        TextOkuyuki.BorderStyle = BorderStyle.Fixed3D
        TextYokoSu.BorderStyle = BorderStyle.FixedSingle
        TextTateSu.BorderStyle = BorderStyle.FixedSingle
        TextOkuSu.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub ButStart_Click(sender As Object, e As EventArgs) Handles ButStart.Click
        inttateStartG = 0  ' 初期表示は縦から
        ' Choosing the RadSyoko option replaces the default 0 with -1.
        If RadSyoko.Checked = True Then inttateStartG = -1

        ' Only one calculator runs, chosen by the input mode; both fill zentaiGL and set its jobOK
        ' flag.
        If ChkKabe.Checked Then
            Call chkZenSize(zentaiGL)
        Else
            Call chkCellsu(zentaiGL)
        End If
        ' On a failed check nothing more happens: defsGL.jobOK and the step counts stay as they
        ' were and the editor is not shown.
        If zentaiGL.jobOK = False Then Exit Sub
        defsGL.jobOK = True

        defsGL.tobiY = NuUpDY.Value
        defsGL.tobiT = NuUpDT.Value
        With ftop '編集モード初期画面に移動
            ' Mode 0 opens the editor for a new design; ButLoad_Click uses mode 1 for the same
            ' instance.
            .openmodeG = 0
            .WindowState = FormWindowState.Normal
            .ShowDialog()
        End With
    End Sub
    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()  'クリックボタンでメイン画面を閉じる
    End Sub
    Private Sub FormTop_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The editor is disposed here, on the UI thread, not later by the finalizer.
        ftop.Dispose()
    End Sub
    ''' <summary>
    ''' Converts the millimetre inputs into column, row and face counts plus leftovers, then shows
    ''' the counts; it does nothing unless the wall-size mode is checked.
    ''' </summary>
    Private Sub chkZenSize(ByRef chkdata As zentaiM)  '壁の寸法からセル数を求める
        If ChkKabe.Checked Then
            If IsNumeric(TextZenTakasa.Text) Then
                ' Each dimension must lie strictly between a minimum built from the cell and notch
                ' widths and the matching Max limit; a rejected entry is reset to "1" and
                ' refocused.
                If CType(TextZenTakasa.Text, Double) < defsGL.MaxTaka And CType(TextZenTakasa.Text, Double) > (defsGL.RcellHaba + defsGL.RkudeHaba * 3) Then
                    ' CType to Integer rounds to the nearest whole number, with halves going to
                    ' the even one, so 1234.5 is stored as 1234.
                    zentaiGL.sunpoTateSize = CType(TextZenTakasa.Text, Integer)  ' 全体の高さ
                Else
                    MsgBox("値が不当です。", MsgBoxStyle.Information)
                    TextZenTakasa.Text = "1"
                    TextZenTakasa.Focus()
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                TextZenTakasa.Text = "1"
                TextZenTakasa.Focus()
            End If
            If IsNumeric(TextZenhaba.Text) Then
                If CType(TextZenhaba.Text, Double) < defsGL.MaxHaba And CType(TextZenhaba.Text, Double) > (defsGL.RcellHaba + defsGL.RkudeHaba * 3) Then
                    zentaiGL.sunpoYokoSize = CType(TextZenhaba.Text, Integer) ' 全体の幅 
                Else
                    MsgBox("値が不当です。", MsgBoxStyle.Information)
                    TextZenhaba.Text = "1"
                    TextZenhaba.Focus()
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                TextZenhaba.Text = "1"
                TextZenhaba.Focus()
            End If
            If IsNumeric(TextOkuyuki.Text) Then
                If CType(TextOkuyuki.Text, Double) < defsGL.MaxOku And CType(TextOkuyuki.Text, Double) > ((defsGL.RzaiHaba * 2) - defsGL.RzaiAtusa) Then
                    zentaiGL.sunpoOkuSize = CType(TextOkuyuki.Text, Integer) ' 全体の奥行き
                Else
                    MsgBox("値が不当です。", MsgBoxStyle.Information)
                    TextOkuyuki.Text = "1"
                    TextOkuyuki.Focus()
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                TextOkuyuki.Text = "1"
                TextOkuyuki.Focus()
            End If

            ' A size field below 1 stops the check with jobOK False before any counts or text
            ' boxes change.
            chkdata.jobOK = True
            If chkdata.sunpoYokoSize < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.sunpoTateSize < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.sunpoOkuSize < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.jobOK Then

                ' The pitch is one cell plus one timber thickness, and one thickness is removed
                ' first for the closing member. For example, with thickness 15 and cell 85, a
                ' width of 1000 gives 985 \ 100 + 1 = 10 columns and a remainder of 85.
                chkdata.sizeYokosu = ((chkdata.sunpoYokoSize - defsGL.RzaiAtusa) \ (defsGL.RcellHaba + defsGL.RzaiAtusa)) + 1 ' 全体の列数
                chkdata.sizeYokoAmari = (chkdata.sunpoYokoSize - defsGL.RzaiAtusa) Mod (defsGL.RcellHaba + defsGL.RzaiAtusa)
                chkdata.sizeTatesu = ((chkdata.sunpoTateSize - defsGL.RzaiAtusa) \ (defsGL.RcellHaba + defsGL.RzaiAtusa)) + 1 ' 全体の段数
                chkdata.sizeTateAmari = (chkdata.sunpoTateSize - defsGL.RzaiAtusa) Mod (defsGL.RcellHaba + defsGL.RzaiAtusa)
                ' The depth pitch is two timber widths less four notch depths. For example, with
                ' width 30 and depth 5 the pitch is 40, so 300 mm gives 7, which makes 15 faces,
                ' with 20 left over; that depth remainder is not shown on screen.
                chkdata.sunpoOkuSu = (chkdata.sunpoOkuSize \ ((defsGL.RzaiHaba * 2) - ((defsGL.RkudeHukasa * 4))))
                chkdata.sizeMenSu = (chkdata.sunpoOkuSu * 2) + 1
                chkdata.sunpoOkuAmari = chkdata.sunpoOkuSize Mod ((defsGL.RzaiHaba * 2) - ((defsGL.RkudeHukasa * 4)))
            End If
            TextYokoSu.Text = chkdata.sizeYokosu.ToString
            TextTateSu.Text = chkdata.sizeTatesu.ToString
            TextOkuSu.Text = chkdata.sunpoOkuSu.ToString
            LabAmari1.Text = "余り　" & chkdata.sizeYokoAmari.ToString("F1")
            LabAmari1.Visible = True
            LabAmari2.Text = "余り　" & chkdata.sizeTateAmari.ToString("F1")
            LabAmari2.Visible = True
            ' The start button is enabled only after a successful conversion.
            ButStart.Enabled = True
            ButStart.TabStop = True
        End If
    End Sub
    ''' <summary>
    ''' Converts the cell counts into millimetre sizes; it does nothing unless the cell-count mode
    ''' is checked.
    ''' </summary>
    Private Sub chkCellsu(ByRef chkdata As zentaiM)  'セルの数から寸法を求める
        If ChkCell.Checked Then
            If IsNumeric(TextYokoSu.Text) Then
                ' The upper limits are the Max sizes divided by one cell width (or one timber
                ' width for depth), so they ignore the timber thickness.
                If CType(TextYokoSu.Text, Double) > defsGL.MaxHaba / defsGL.RcellHaba Or CType(TextYokoSu.Text, Double) < 1 Then
                    MsgBox("値が範囲外です", MsgBoxStyle.Information)
                    TextYokoSu.Text = "1"
                Else
                    ' The stored count is two more than the entered one, so 3 is stored as 5; the
                    ' text box is rewritten as the rounded whole number.
                    zentaiGL.sizeYokosu = CType(TextYokoSu.Text, Integer) + 2
                    TextYokoSu.Text = CType(TextYokoSu.Text, Integer).ToString
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                ' A non-numeric entry zeroes the stored count, so the jobOK checks below fail.
                zentaiGL.sizeYokosu = 0
                TextYokoSu.Text = "1"
            End If

            If IsNumeric(TextTateSu.Text) Then
                If CType(TextTateSu.Text, Double) > defsGL.MaxTaka / defsGL.RcellHaba Or CType(TextTateSu.Text, Double) < 1 Then
                    MsgBox("値が範囲外です", MsgBoxStyle.Information)
                    TextTateSu.Text = "1"
                Else
                    zentaiGL.sizeTatesu = CType(TextTateSu.Text, Integer) + 2
                    TextTateSu.Text = CType(TextTateSu.Text, Integer).ToString
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                TextTateSu.Text = "1"
                zentaiGL.sizeTatesu = 0
            End If

            If IsNumeric(TextOkuSu.Text) Then
                If CType(TextOkuSu.Text, Double) > defsGL.MaxOku / defsGL.RzaiHaba Or CType(TextOkuSu.Text, Double) < 1 Then
                    MsgBox("値が範囲外です", MsgBoxStyle.Information)
                    TextOkuSu.Text = "1"
                Else
                    ' Each depth unit becomes two faces plus one: 4 gives 9 faces.
                    zentaiGL.sunpoOkuSu = CType(TextOkuSu.Text, Single)
                    zentaiGL.sizeMenSu = (CType(TextOkuSu.Text, Integer) * 2) + 1
                    TextOkuSu.Text = CType(TextOkuSu.Text, Integer).ToString
                End If
            Else
                Call subDelay(1, 1, "数値だけを受け付けます")
                TextOkuSu.Text = "1"
                zentaiGL.sizeMenSu = 0
            End If
            ' Any count below 1 ends the check with jobOK False, leaving the millimetre boxes
            ' unchanged.
            chkdata.jobOK = True
            If chkdata.sizeYokosu < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.sizeTatesu < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.sizeMenSu < 1 Then
                chkdata.jobOK = False : Exit Sub
            End If
            If chkdata.jobOK Then
                ' The width uses the stored count, which already includes the extra two, plus a
                ' closing thickness and an overhang at each end. For example, entering 3 with
                ' pitch 100, thickness 15 and overhang 20 gives 5 × 100 + 15 + 40 = 555.
                chkdata.sunpoYokoSize = (chkdata.sizeYokosu * (defsGL.RcellHaba + defsGL.RzaiAtusa)) + defsGL.RzaiAtusa + (defsGL.RtanNobi * 2)
                chkdata.sunpoTateSize = (chkdata.sizeTatesu * (defsGL.RcellHaba + defsGL.RzaiAtusa)) + defsGL.RzaiAtusa + (defsGL.RtanNobi * 2)
                ' (sizeMenSu - 1) / 2 recovers the depth units exactly, because sizeMenSu is
                ' always odd here.
                chkdata.sunpoOkuSize = ((chkdata.sizeMenSu - 1) / 2) * ((defsGL.RzaiHaba * 2) - ((defsGL.RkudeHukasa * 4)))
            End If

            TextZenhaba.Text = chkdata.sunpoYokoSize.ToString
            TextZenTakasa.Text = chkdata.sunpoTateSize.ToString
            TextOkuyuki.Text = chkdata.sunpoOkuSize.ToString
            LabAmari1.Visible = False
            LabAmari2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Copies a size record into all six boxes, showing the row and column counts as stored.
    ''' </summary>
    Private Sub zentai2Text(zentaii As zentaiM)
        TextZenhaba.Text = zentaii.sunpoYokoSize.ToString
        TextZenTakasa.Text = zentaii.sunpoTateSize.ToString
        TextOkuyuki.Text = zentaii.sunpoOkuSize.ToString

        TextTateSu.Text = zentaii.sizeTatesu.ToString
        TextYokoSu.Text = zentaii.sizeYokosu.ToString
        ' The depth count is recovered from the face count by the same inverse as in chkCellsu.
        TextOkuSu.Text = ((zentaii.sizeMenSu - 1) / 2).ToString

    End Sub

    Private Sub ChkCell_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCell.CheckedChanged
        ' Setting the other box raises its CheckedChanged, but Checked only raises the event when
        ' the value changes, so the toggling stops after one round.
        ChkKabe.Checked = Not (ChkCell.Checked)
        If ChkCell.Checked Then
            TextZenhaba.BorderStyle = BorderStyle.FixedSingle
            TextZenTakasa.BorderStyle = BorderStyle.FixedSingle
            TextOkuyuki.BorderStyle = BorderStyle.FixedSingle
            TextYokoSu.BorderStyle = BorderStyle.Fixed3D
            TextTateSu.BorderStyle = BorderStyle.Fixed3D
            TextOkuSu.BorderStyle = BorderStyle.Fixed3D
        End If
    End Sub

    Private Sub ChkKabe_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKabe.CheckedChanged
        ChkCell.Checked = Not (ChkKabe.Checked)
        If ChkKabe.Checked Then
            TextZenhaba.BorderStyle = BorderStyle.Fixed3D
            TextZenTakasa.BorderStyle = BorderStyle.Fixed3D
            TextOkuyuki.BorderStyle = BorderStyle.Fixed3D
            TextYokoSu.BorderStyle = BorderStyle.FixedSingle
            TextTateSu.BorderStyle = BorderStyle.FixedSingle
            TextOkuSu.BorderStyle = BorderStyle.FixedSingle
        End If
    End Sub

    ''' <summary>
    ''' Loading skips all size validation and opens the same editor instance in mode 1.
    ''' </summary>
    Private Sub ButLoad_Click(sender As Object, e As EventArgs) Handles ButLoad.Click
        With ftop '編集モード初期画面に移動
            .openmodeG = 1
            .WindowState = FormWindowState.Normal
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' This second handler repeats the exclusive toggle; because the value is already set, it
    ''' raises no further events.
    ''' </summary>
    Private Sub ChkKabe_CheckedChanged_1(sender As Object, e As EventArgs) Handles ChkKabe.CheckedChanged
        ChkCell.Checked = Not (ChkKabe.Checked)
    End Sub

    Private Sub Chkcell_CheckedChanged_1(sender As Object, e As EventArgs) Handles ChkCell.CheckedChanged
        ChkKabe.Checked = Not (ChkCell.Checked)
    End Sub
End Class
