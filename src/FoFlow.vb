''' <summary>
''' Each handler is attached by its Handles clause rather than by AddHandler: one to the Load event
''' of the base class, and one to the Click event of each button field, which the language requires
''' to be declared WithEvents. Because of that, each control raises its event straight into the
''' matching method here. No shared state or call order links these methods.
''' </summary>
Public Class FoFlow

    ''' <summary>
    ''' Handles MyBase.Load subscribes to the base class's own Load event instead of overriding
    ''' OnLoad, so the base class's load steps run without this class having to call MyBase.OnLoad.
    ''' </summary>
    Private Sub FoFlow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButSonyu_Click(sender As Object, e As EventArgs) Handles ButSonyu.Click

    End Sub

    Private Sub ButSakujo_Click(sender As Object, e As EventArgs) Handles ButSakujo.Click

    End Sub

    Private Sub ButCut_Click(sender As Object, e As EventArgs) Handles ButCut.Click

    End Sub

    Private Sub ButHann_Click(sender As Object, e As EventArgs) Handles ButHann.Click

    End Sub

    Private Sub ButOpen_Click(sender As Object, e As EventArgs) Handles ButOpen.Click

    End Sub

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click

    End Sub

    Private Sub ButMenC_Click(sender As Object, e As EventArgs) Handles ButMenC.Click

    End Sub

    Private Sub ButRetuC_Click(sender As Object, e As EventArgs) Handles ButRetuC.Click

    End Sub

    Private Sub ButCellC_Click(sender As Object, e As EventArgs) Handles ButCellC.Click

    End Sub

    Private Sub ButMenI_Click(sender As Object, e As EventArgs) Handles ButMenI.Click

    End Sub

    Private Sub ButGyoI_Click(sender As Object, e As EventArgs) Handles ButGyoI.Click

    End Sub

    Private Sub ButMenD_Click(sender As Object, e As EventArgs) Handles ButMenD.Click

    End Sub

    Private Sub ButGyoD_Click(sender As Object, e As EventArgs) Handles ButGyoD.Click

    End Sub

    Private Sub ButMenY_Click(sender As Object, e As EventArgs) Handles ButMenY.Click

    End Sub

    Private Sub ButMenT_Click(sender As Object, e As EventArgs) Handles ButMenT.Click

    End Sub

    Private Sub ButDSokuT_Click(sender As Object, e As EventArgs) Handles ButDSokuT.Click

    End Sub

    Private Sub ButUeY_Click(sender As Object, e As EventArgs) Handles ButUeY.Click

    End Sub

    Private Sub ButHiroi_Click(sender As Object, e As EventArgs) Handles ButHiroi.Click

    End Sub

    Private Sub ButPrt_Click(sender As Object, e As EventArgs) Handles ButPrt.Click

    End Sub

    Private Sub ButCulc_Click(sender As Object, e As EventArgs) Handles ButCulc.Click

    End Sub

    Private Sub ButName_Click(sender As Object, e As EventArgs) Handles ButName.Click

    End Sub
End Class
