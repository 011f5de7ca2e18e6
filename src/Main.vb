''' <summary>
''' Routes clicks on the MackerelI and MackerelII controls to showing Mackerel and Mackerel2
''' respectively.
''' </summary>
Public Class Main

    Private Sub MackerelI_Click(sender As Object, e As EventArgs) Handles MackerelI.Click
        Mackerel.Show()
    End Sub

    Private Sub MackerelII_Click(sender As Object, e As EventArgs) Handles MackerelII.Click
        Mackerel2.Show()
    End Sub
End Class
