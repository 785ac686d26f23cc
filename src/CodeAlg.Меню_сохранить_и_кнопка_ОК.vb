Partial Module CodeAlg

    Public Sub Окно_программы0Меню_программы_GC_Сохранить0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_программы_GC_Сохранить0.Click
        ' While RunProj.isINITIALIZATED is True the click returns at once, so no window opens
        ' during setup.
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_программы_GC_Сохранить0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно сохранения аккордов").Props.Show()
        ' Focus comes after Show, so the save window opens and takes the input focus in one click.
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно сохранения аккордов").Props.Focus()
        Sobytie.Zavershit()
    End Sub

    ' Кнопка ОК закрывает окно сообщения стока и снова включает окно программы.
    Public Sub Окно_сообщения_стока0Кнопка_ОК0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_сообщения_стока0Кнопка_ОК0.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sobytie As New PropertysSobyt(Окно_сообщения_стока0Кнопка_ОК0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно сообщения стока.Окно сообщения стока").Props.Close()
        ' Enabled is set from the text "Да" rather than a Boolean.
        RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Enabled = "Да"
        ' Zavershit closes the PropertysSobyt made at the start, so any new step must come before
        ' it.
        Sobytie.Zavershit()
    End Sub

End Module
