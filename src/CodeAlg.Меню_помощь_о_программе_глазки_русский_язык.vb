' Click handlers for the main window's help, about, eye and Russian-language menu items. Each
' handler finds runtime objects by their "Window.Object" unique name through RunProj and changes
' their properties. Each returns at once while RunProj.isINITIALIZATED is true. Otherwise its work
' sits between creating a PropertysSobyt for the "Клик" event and calling Zavershit. The
' Russian-language handler rewrites captions, tooltips and window titles across several windows,
' then saves the language code "ru".
Partial Module CodeAlg

    Public Sub Окно_программы0Меню_программы_GC_Помощь0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_программы_GC_Помощь0.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        ' The event record gets the menu item's MyObj and the click's event arguments, with
        ' Nothing for the third argument.
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_программы_GC_Помощь0.MyObj, e, Nothing, "Клик")
        ' The object is looked up again for each call. Show runs before Focus so that focus goes
        ' to a window that is already displayed.
        RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Show()
        RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Focus()
        ' Zavershit closes the event record only after the help window has been shown and focused.
        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_программы0Меню_программы_GC_О_программе0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_программы_GC_О_программе0.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_программы_GC_О_программе0.MyObj, e, Nothing, "Клик")
        ' Same show-then-focus order as the help item, applied to the about window.
        RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Show()
        RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Focus()
        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_программы0Глазки0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Глазки0.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        ' The eye button has no action of its own. It calls the print menu item's handler with
        ' that item as sender and Nothing as event arguments. The print action therefore runs
        ' inside this click's event record.
        Dim Sobytie As New PropertysSobyt(Окно_программы0Глазки0.MyObj, e, Nothing, "Клик")
        Окно_программы0Меню_программы_GC_Печать0_Click(Окно_программы0Меню_программы_GC_Печать0, Nothing)
        Sobytie.Zavershit()
    End Sub

    Public Sub Окно_программы0Меню_Русский_язык0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_Русский_язык0.Click
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_Русский_язык0.MyObj, e, Nothing, "Клик")
        ' Each unique name must match an existing object's name exactly. The language switch only
        ' touches the objects listed here.
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Справка").Props.Text = "Справка"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Новые аккорды").Props.Text = "Новая группа аккордов"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC О программе").Props.Text = "О программе"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Открыть").Props.Text = "Открыть аккорды"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Печать").Props.Text = "Печать аккордов"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Помощь").Props.Text = "Помощь"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Язык").Props.Text = "Язык"
        RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Сохранить").Props.Text = "Сохранить аккорды"
        RunProj.GetObjFromUniqName("Окно программы.Кнопка стока").Props.Text = "Панель стока аккордов"
        ' Buttons with no caption get tooltips instead. All three drain buttons share the same
        ' tooltip text.
        RunProj.GetObjFromUniqName("Окно программы.Глазки").Props.ToolTip = "Посмотреть"
        RunProj.GetObjFromUniqName("Окно программы.В сток 1").Props.ToolTip = "В сток"
        RunProj.GetObjFromUniqName("Окно программы.В сток 2").Props.ToolTip = "В сток"
        RunProj.GetObjFromUniqName("Окно программы.В сток 3").Props.ToolTip = "В сток"
        RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = "Аккорды"
        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Настройки печати").Props.Text = "Настройки печати"
        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Предварительный просмотр").Props.Text = "Просмотр печати"
        RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Печать").Props.Text = "Печать"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись названия аккордов").Props.Text = "Имя файла:"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись папки сохранения").Props.Text = "Путь сохранения:"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка сохранения").Props.Text = "Сохранить"
        RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка закрытия").Props.Text = "Отменить"
        RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Text = "Как читать аккорды?"
        RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Text = "Как пользоваться программой?"
        ' The help body is copied from the Russian help label's text rather than from a literal,
        ' so the long help text is kept in that label.
        RunProj.GetObjFromUniqName("Окно справки.Текст справки").Props.Text = RunProj.GetObjFromUniqName("Окно справки.Надпись помощи русская").Props.Text
        RunProj.GetObjFromUniqName("Окно о программе.Надпись1").Props.Text = "Библиотека гитарных аккордов v.1.0.0" & vbCrLf & "Иван Петров, 2010"
        ' vbCrLf breaks the drain-panel-full message into three lines.
        RunProj.GetObjFromUniqName("Окно сообщения стока.Надпись сообщения стока").Props.Text = "Панель стока заполнена!" & vbCrLf & _
                                                                                                "Пожалуйста, освободите" & vbCrLf & _
                                                                                                "панель стока.."
        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Text = "Печать аккордов"
        ' The help window's title is set to the same phrase as its first topic link.
        RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Text = "Как читать аккорды?"
        RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Text = "О программе"
        ' The Russian item gets the picture file and the English item's Image is set to "Никакой".
        ' This marks the chosen language in the menu.
        RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Text = "Русский"
        RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Image = "data\pictures\pic27.png"
        RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Text = "Английский"
        RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Image = "Никакой"
        ' The code "ru" is written only after every caption has been applied, using path
        ' "\data\lan" and "по умолчанию" as the third argument.
        RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Saveinfile("\data\lan", "ru", "по умолчанию")
        Sobytie.Zavershit()
    End Sub

End Module
