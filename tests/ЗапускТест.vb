Public Class ЗапускТест
    ' The loading window's bar runs to 150, then it hides and the main window shows.
    <Fact>
    Public Sub ЗагрузкаДоходитДо150ИПоказываетГлавноеОкно()
        Запустить()
        Assert.True(Ждать(Function() DirectCast(Э("Окно программы.Окно программы"), Form).Visible))
        Assert.Equal(150, UI(Function() CInt(Э("Окно загрузки.Полоса загрузки программы").Props.Value)))
        Assert.False(UI(Function() DirectCast(Э("Окно загрузки.Окно загрузки"), Form).Visible))
    End Sub
End Class
