''' <summary>
''' Dialog that turns counts and extension lengths typed into text boxes into derived dimensions,
''' using sizes read from defsGL. Each text box's Leave handler checks its entry with culchk. A
''' non-numeric entry is reset to a default. A valid one either triggers Culcu or computes the
''' handler's own result boxes. Results are written back as text, and later steps read them from the
''' form, so TextKSu set from the cell count feeds Culcu.
''' </summary>
Public Class FrmDLG


    ''' <summary>
    ''' Last parsed inputs, refreshed on each Culcu call; a non-numeric box leaves -1 here.
    ''' </summary>
    Dim tcsu As Single
    Dim tksu As Single
    Dim tutisun As Single
    Dim tsotosun As Single
    Dim trnobi As Single
    Dim tlnobi As Single
    Dim tgaisun As Single
    Dim tokusu As Single
    Dim tokusun As Single
    ''' <summary>
    ''' Set to False on invalid input; each handler's local okLG shadows it, so Me. is needed to
    ''' reach this field.
    ''' </summary>
    Dim okLG As Boolean

    Private Sub FrmDLG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With defsGL
            Me.Textcel.Text = .RcellHaba
            Me.TextAtsu.Text = .RkudeHaba
            ' Same formula as TextOkuSu_Leave with a count of 2.
            Me.TextOku.Text = .RzaiHaba + (.RzaiHaba - .RkudeHukasa * 4)

        End With
    End Sub

    Private Sub TextCSu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextCSu.Leave
        Dim okLG As Boolean
        ' The Boolean is passed to culchk's ByRef Integer parameter and gets the flag copied back,
        ' so a flag of 1 arrives as True.
        tcsu = culchk(Me.TextCSu.Text, okLG)
        If okLG Then
            ' One fewer joint than cells, e.g. 5 cells gives 4; CInt rounds a fractional entry
            ' first.
            Me.TextKSu.Text = CInt(Me.TextCSu.Text) - 1
            Culcu()
        Else
            Me.TextCSu.Text = "0"
            Me.okLG = False
        End If
    End Sub

    Private Sub TextRnobi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextRnobi.Leave
        Dim okLG As Boolean
        tcsu = culchk(Me.TextRnobi.Text, okLG)
        If okLG Then
            Culcu()
        Else
            Me.TextRnobi.Text = "0"
            Me.okLG = False
        End If
    End Sub

    Private Sub TextLnobi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextLNobi.Leave
        Dim okLG As Boolean
        tcsu = culchk(Me.TextLNobi.Text, okLG)
        If okLG Then
            Culcu()
        Else
            Me.TextLNobi.Text = "0"
            Me.okLG = False
        End If
    End Sub

    Private Sub ButJob_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButJob.MouseHover
        ' Moving focus here raises Leave on the edited box, so results refresh on hover without a
        ' click.
        ButJob.Focus()
    End Sub

    ''' <summary>
    ''' Re-reads every input box instead of only the edited one; the three sizes are rewritten only
    ''' when the cell count parses.
    ''' </summary>
    Private Sub Culcu()
        Dim flg(7) As Integer
        With defsGL
            tcsu = culchk(Me.TextCSu.Text, flg(1))
            tksu = culchk(Me.TextKSu.Text, flg(2))
            tutisun = culchk(Me.TextUtiSun.Text, flg(3))
            tsotosun = culchk(Me.TextSotoSun.Text, flg(4))
            trnobi = culchk(Me.TextRnobi.Text, flg(5))
            tlnobi = culchk(Me.TextLNobi.Text, flg(6))
            For i = 1 To 7
                flg(0) += flg(i)
            Next i
            If flg(1) Then

                Me.TextUtiSun.Text = (.RcellHaba * tcsu + .RkudeHaba * tksu).ToString
                Me.TextSotoSun.Text = (.RcellHaba * tcsu + .RkudeHaba * tksu + .RzaiAtusa * 2).ToString
                Me.TextGaiSun.Text = (.RcellHaba * tcsu + .RkudeHaba * tksu + .RzaiAtusa * 2 + trnobi + tlnobi).ToString
            End If
            ' flg(1) is reused to hold the parse result for the depth count.
            tokusu = culchk(Me.TextOkuSu.Text, flg(1))
            If flg(1) > 0 Then
                Me.TextOkuSun.Text = ((tokusu - 1) * (defsGL.RzaiHaba - defsGL.RkudeHukasa * 4) + tokusu * defsGL.RzaiHaba).ToString
            End If


        End With
    End Sub

    ''' <summary>
    ''' Returns the parsed value with flag 1, or -1 with flag 0 when the text is not numeric.
    ''' </summary>
    Private Function culchk(ByVal innStr As String, ByRef flg As Integer) As Single
        If IsNumeric(innStr) Then
            culchk = CSng(innStr)
            flg = 1
        Else
            flg = 0
            culchk = -1
        End If

    End Function

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub TextSunpo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextSunpo.Leave
        Dim okLG As Boolean
        Dim funpou As Single = culchk(Me.TextSunpo.Text, okLG)
        If okLG Then
            ' Integer division counts whole cell-plus-gap pitches; e.g. RcellHaba 100, RzaiAtusa
            ' 10, entry 555 gives 565 \ 110 = 5, inner 540, and the next size up is 6, inner 650.
            TextSunpoS.Text = ((funpou + defsGL.RzaiAtusa) \ (defsGL.RcellHaba + defsGL.RzaiAtusa)).ToString
            TextsunpoSI.Text = CInt(TextSunpoS.Text) * (defsGL.RcellHaba + defsGL.RzaiAtusa) - defsGL.RzaiAtusa
            ' Expects both extension boxes to hold integer text; their Leave handlers reset
            ' non-numeric entries to 0.
            TextsunpoSO.Text = CInt(TextSunpoS.Text) * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + CInt(TextSnobiR.Text) + CInt(TextSnobiL.Text)
            TextSunpoL.Text = CInt(TextSunpoS.Text) + 1
            TextSunpoLI.Text = CInt(TextSunpoL.Text) * (defsGL.RcellHaba + defsGL.RzaiAtusa) - defsGL.RzaiAtusa
            TextSunpoLO.Text = CInt(TextSunpoL.Text) * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + CInt(TextSnobiR.Text) + CInt(TextSnobiL.Text)

        Else
            TextSunpo.Text = "1"
        End If
    End Sub

    Private Sub TextSnobiL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextSnobiL.Leave
        Dim okLG As Boolean
        culchk(Me.TextSnobiL.Text, okLG)
        If Not okLG Then
            TextSnobiL.Text = "0"
            Exit Sub
        End If
    End Sub

    Private Sub TextSnobiR_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextSnobiR.Leave
        Dim okLG As Boolean
        culchk(Me.TextSnobiR.Text, okLG)
        If Not okLG Then
            TextSnobiR.Text = "0"
            Exit Sub
        End If
    End Sub

    Private Sub TextOkuSu_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextOkuSu.Leave
        Dim okLG As Boolean
        Dim funpou As Single = culchk(Me.TextOkuSu.Text, okLG)
        If okLG Then
            ' For a count of n: n widths plus n-1 reduced widths, e.g. n = 3 gives 3·RzaiHaba +
            ' 2·(RzaiHaba − 4·RkudeHukasa).
            Me.TextOkuSun.Text = (funpou - 1) * (defsGL.RzaiHaba - defsGL.RkudeHukasa * 4) + funpou * defsGL.RzaiHaba
        Else
            TextOkuSu.Text = "0"

        End If

    End Sub
End Class
