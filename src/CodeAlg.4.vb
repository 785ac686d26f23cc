#Region " Собственный код "

#Region " Управление аккордами "

Partial Module CodeAlg
    ' Запрет открытия новых окон браузера.
    Private Sub Окно_программы0Браузер_названия_аккорда0_NewWindowNado(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Окно_программы0Браузер_названия_аккорда0.NewWindow
        ' Cancelling here stops links and scripts in this browser from opening a separate browser
        ' window.
        e.Cancel = True
    End Sub

    ' Изменение текста строки состояния браузера.
    Private Sub Окно_программы0Браузер_названия_аккорда0_StatusTextChangedNado(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_программы0Браузер_названия_аккорда0.StatusTextChanged
    End Sub

End Module

#End Region

#End Region
