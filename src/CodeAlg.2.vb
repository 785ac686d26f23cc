#Region " Собственный код "

#Region " Первоначкальные установки "

Partial Module CodeAlg
    ' При открытии окна программы.
    Friend Sub Окно_программы0Окно_программы0_Created() Handles Окно_программы0Окно_программы0.Created
        Команды_программы0()
    End Sub

    ' При закрытии окна программы.
    Private Sub Окно_программы0Окно_программы0_Formclosing(ByVal sender As Object, ByVal e As Windows.Forms.FormClosingEventArgs) Handles Окно_программы0Окно_программы0.FormClosing
        Окно_программы0FORMclosing(e)
    End Sub

    ' При изменении размера окна программы.
    Private Sub Окно_программы0Окно_программы0_Sizechanged(ByVal sender As Object, ByVal e As EventArgs) Handles Окно_программы0Окно_программы0.SizeChanged
        Окно_программы0SIZEchanged()
    End Sub

End Module

#End Region

#End Region
