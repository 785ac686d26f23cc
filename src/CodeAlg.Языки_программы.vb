' Sets every user-visible caption in one language when the stock-message window is created. The
' handler reads a language code through the file-and-folder helper object and keeps it in the Text
' of the stock window's language-check object. It then compares that text with "en", ignoring
' case. A match writes English captions, tooltips and window titles into objects on the main,
' print, save, help, about and stock-message windows, each found by its unique "window.object"
' name. Any other value writes the Russian set. Both branches touch the same objects, so running
' one fully replaces the texts written by the other.
Imports System.IO
Partial Module CodeAlg

#Region "Языки программы"

    ''' <summary>
    ''' Every object is reached through RunProj.GetObjFromUniqName, so each name string here must
    ''' match the object's unique name exactly as spelled in the project. The language test reads
    ''' the code back from the language-check object's Text, so the check uses the value Openfile
    ''' returned.
    ''' </summary>
    Public Sub Окно_сообщения_стока0Окно_сообщения_стока0_Created(ByVal sender As Object, ByVal e As System.EventArgs) Handles Окно_сообщения_стока0Окно_сообщения_стока0.Created
        ' While RunProj.isINITIALIZATED is true the handler leaves at once, so none of the texts
        ' below are set and Sobytie is never created.
        If RunProj.isINITIALIZATED Then Exit Sub
        ' Sobytie is closed by Sobytie.Zavershit() at the end, so any new exit added after this line must
        ' still reach that call.
        Dim Sobytie As New PropertysSobyt(Окно_сообщения_стока0Окно_сообщения_стока0.MyObj, e, Nothing, "Создание")
        '...................................................................................
        'Здесь записываем код, который выполняется при создании объекта

        RunProj.GetObjFromUniqName("Окно сообщения стока.проверка языка").Props.Text = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\data\lan", "по умолчанию")
        'Выбираем режим языка программы
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("Окно сообщения стока.проверка языка").Props.Text) = UCase("en")) Then
            ' UCase on both sides makes the test case-insensitive: a stored "EN" or "En" selects
            ' this branch just as "en" does. Any other text, such as "ru", goes to the Russian
            ' branch.
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Справка").Props.Text = "Help"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Новые аккорды").Props.Text = "New chords"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC О программе").Props.Text = "About"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Открыть").Props.Text = "Open"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Печать").Props.Text = "Print"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Помощь").Props.Text = "How to use"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Язык").Props.Text = "Language"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Сохранить").Props.Text = "Save"
            RunProj.GetObjFromUniqName("Окно программы.Кнопка стока").Props.Text = "Chords stock panel"
            ' The eye button and the three stock buttons get a ToolTip rather than a Text in both
            ' branches. The three stock buttons share one tooltip string.
            RunProj.GetObjFromUniqName("Окно программы.Глазки").Props.ToolTip = "See..."
            RunProj.GetObjFromUniqName("Окно программы.В сток 1").Props.ToolTip = "In Stock"
            RunProj.GetObjFromUniqName("Окно программы.В сток 2").Props.ToolTip = "In Stock"
            RunProj.GetObjFromUniqName("Окно программы.В сток 3").Props.ToolTip = "In Stock"
            'Окопечатки
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Настройки печати").Props.Text = "Print settings"
            ' Setting the print menu before or after the print title text has no effect on the
            ' result, because each assignment targets a different object.
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Предварительный просмотр").Props.Text = "Preview"
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Печать").Props.Text = "Print"
            RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = "My chords..."
            'Окно сохранения аккордов
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись названия аккордов").Props.Text = "File name:"
            ' Captions here and on the matching Russian lines must stay in pairs. A key set in
            ' only one branch would keep the other language's text after the language changes.
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись папки сохранения").Props.Text = "Save to:"
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка сохранения").Props.Text = "Save"
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка закрытия").Props.Text = "Cancel"
            'Окно Справки
            RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Text = "How to read chords?"
            RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Text = "How to use the program?"
            ' The help body is not written here. It is copied from the Text of another object on
            ' the help window, so changing the English help content means editing that object's
            ' text, not this handler.
            RunProj.GetObjFromUniqName("Окно справки.Текст справки").Props.Text = RunProj.GetObjFromUniqName("Окно справки.Надпись помощи английская").Props.Text
            'Окно о программе
            RunProj.GetObjFromUniqName("Окно о программе.Надпись1").Props.Text = "Guitar Chords Library v.1.0.0," + vbCrLf + "Ivan Petrov, 2010"
            'Окно сообщения стока
            RunProj.GetObjFromUniqName("Окно сообщения стока.Надпись сообщения стока").Props.Text = "Stock panel is filled!"
            'Окно распечатки
            RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Text = "Chords printing"
            'Окно справки
            RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Text = "How to read chords/use the program?"
            'Окно о программе
            RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Text = "About"

            'Меню изменения языка
            RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Text = "English"
            ' The item for the active language gets the pic27.png image, and the other item gets
            ' "Никакой" instead of a picture path. After either branch, only the chosen language's
            ' menu item carries the picture. The Russian branch mirrors these two pairs of lines.
            RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Image = "data\pictures\pic27.png"
            RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Text = "Russian"
            ' The Russian item loses its picture here, so switching from Russian to English moves
            ' the marker rather than showing it on both items.
            RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Image = "Никакой"

        Else
            ' Reached for every stored value other than "en" in any letter case. This includes
            ' whatever Openfile returns when it falls back to its "по умолчанию" argument.
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Справка").Props.Text = "Справка"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Новые аккорды").Props.Text = "Новая группа аккордов"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC О программе").Props.Text = "О программе"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Открыть").Props.Text = "Открыть аккорды"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Печать").Props.Text = "Печать аккордов"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Помощь").Props.Text = "Помощь"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Язык").Props.Text = "Язык"
            RunProj.GetObjFromUniqName("Окно программы.Меню программы GC Сохранить").Props.Text = "Сохранить аккорды"
            RunProj.GetObjFromUniqName("Окно программы.Кнопка стока").Props.Text = "Панель стока аккордов"
            ' These tooltips replace the English ones set on the same four objects in the other
            ' branch.
            RunProj.GetObjFromUniqName("Окно программы.Глазки").Props.ToolTip = "Посмотреть"
            RunProj.GetObjFromUniqName("Окно программы.В сток 1").Props.ToolTip = "В сток"
            RunProj.GetObjFromUniqName("Окно программы.В сток 2").Props.ToolTip = "В сток"
            RunProj.GetObjFromUniqName("Окно программы.В сток 3").Props.ToolTip = "В сток"
            'Окно распечатки
            RunProj.GetObjFromUniqName("Окно распечатки.Текст названия печати").Props.Text = "Аккорды"
            ' This branch sets the print title text before the print menu items; the English
            ' branch sets it after them.
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Настройки печати").Props.Text = "Настройки печати"
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Предварительный просмотр").Props.Text = "Просмотр печати"
            RunProj.GetObjFromUniqName("Окно распечатки.Меню печати Печать").Props.Text = "Печать"
            'Окно сохранения аккордов
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись названия аккордов").Props.Text = "Имя файла:"
            ' These labels and buttons must keep the same object names as in the English branch,
            ' or one language would leave stale text on the save window.
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Надпись папки сохранения").Props.Text = "Путь сохранения:"
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка сохранения").Props.Text = "Сохранить"
            RunProj.GetObjFromUniqName("Окно сохранения аккордов.Кнопка закрытия").Props.Text = "Отменить"
            'Окно Справки
            RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Text = "Как читать аккорды?"
            RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Text = "Как пользоваться программой?"
            ' As in the English branch, the Russian help body comes from another help-window
            ' object's Text rather than from a literal here.
            RunProj.GetObjFromUniqName("Окно справки.Текст справки").Props.Text = RunProj.GetObjFromUniqName("Окно справки.Надпись помощи русская").Props.Text
            'Окно о программе
            RunProj.GetObjFromUniqName("Окно о программе.Надпись1").Props.Text = "Библиотека гитарных аккордов v.1.0.0" + vbCrLf + "Иван Петров, 2010"
            'Окно сообщения стока
            RunProj.GetObjFromUniqName("Окно сообщения стока.Надпись сообщения стока").Props.Text = "Панель стока заполнена!" + vbCrLf + "Пожалуйста, освободите" + vbCrLf + "панель стока.."
            'Окно распечатки
            RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Text = "Печать аккордов"
            'Окно справки
            RunProj.GetObjFromUniqName("Окно справки.Окно справки").Props.Text = "Как читать аккорды?"
            'Окно о программе
            RunProj.GetObjFromUniqName("Окно о программе.Окно о программе").Props.Text = "О программе"

            'Меню изменения языка
            RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Text = "Русский"
            ' Mirrors the English branch: the Russian item carries pic27.png while Russian is
            ' active.
            RunProj.GetObjFromUniqName("Окно программы.Меню Русский язык").Props.Image = "data\pictures\pic27.png"
            RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Text = "Английский"
            ' Clearing the English item's picture keeps the marker on the Russian item alone.
            RunProj.GetObjFromUniqName("Окно программы.Меню Английский язык").Props.Image = "Никакой"
        End If
        '...................................................................................
        Sobytie.Zavershit()
    End Sub


#End Region


End Module
