#Region " Собственный код "

' Инициализация объектов (всегда в 1 строку!).
Partial Module CodeAlg
    ' Окно загрузки.
    Public WithEvents Окно_загрузки0Окно_загрузки0 As New runF

    ' Полоса загрузки программы на форме.
    Public WithEvents Окно_загрузки0Полоса_загрузки_программы0 As New runPrB

    ' Секундомер.
    Public WithEvents Окно_загрузки0Секундомер0 As New runTm


    ' Окно программы.
    Public WithEvents Окно_программы0Окно_программы0 As New runF

    ' Панель аккордов в окне программы.
    Public WithEvents Окно_программы0Панель_аккордов0 As New runP

    ' Панель тонов аккордов.
    Public WithEvents Окно_программы0Панель_тонов_аккордов0 As New runP

    ' Таблица тонов аккордов.
    Public WithEvents Окно_программы0Таблица_тонов0 As New runTl


    ' Меню аккордов.
    Public WithEvents Окно_программы0Меню_аккордов0 As New runMM
    ''' <summary>
    ''' Twelve items numbered 10 to 120 in steps of 10, one per chord slot. The slot groups, print
    ''' labels and print pictures below use the same numbering, so adding a slot means adding a
    ''' field to each of those groups.
    ''' </summary>
    Public WithEvents Окно_программы0Меню_аккордов_Пункт10 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт20 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт30 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт40 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт50 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт60 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт70 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт80 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт90 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт100 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт110 As New runMMs
    Public WithEvents Окно_программы0Меню_аккордов_Пункт120 As New runMMs


    ' Панель названия аккорда.
    Public WithEvents Окно_программы0Панель_Названия_аккорда0 As New runP

    ' Браузер в окне названий аккордов.
    Public WithEvents Окно_программы0Браузер_названия_аккорда0 As New runW

    ' Панель строки аккордов.
    Public WithEvents Окно_программы0Панель_стока0 As New runP

    ' Панель 1 звучания строки аккордов.
    Public WithEvents Окно_программы0Панель_1_звучания0 As New runP

    ''' <summary>
    ''' From here on, fields are declared without WithEvents, so no Handles clause can bind to them
    ''' and their events must be wired with AddHandler. Some WithEvents fields above are bound by
    ''' Handles clauses elsewhere in this partial module, so renaming them breaks those handlers.
    ''' </summary>







    ' Текст названия аккорда.

    ''' <summary>
    ''' Text for the first sound row, alongside Панель_1_звучания0 and Браузер_1_звучания0.
    ''' </summary>

    ' Текст 3 звучаний. 

    ' Текст 2 звучаний. 


    ' Панель строки 20.
    ''' <summary>
    ''' Each slot from 20 to 50 is a group of four fields, declared in this order: panel, name
    ''' label, browser and close button.
    ''' </summary>

    ' Стока 10.

    ' Стока 20.

    ' Стока 30.

    ''' <summary>
    ''' Slots 60 to 120 repeat the same four-field group. The group for slot 10 is declared further
    ''' down, after the program menu fields.
    ''' </summary>
    ''' <summary>
    ''' Slot 10's panel, name label, browser and close button sit here rather than with the other
    ''' slot groups, so a search for slot fields has to cover this spot too.
    ''' </summary>

    ' Таблица состояния строки.
    ' Окно открытия аккордов.
    ' Глазки программы.
    ''' <summary>
    ''' Language submenu with one item for each interface language, Russian and English.
    ''' </summary>


    ' Окно распечатки.
    ' Окно печати аккордов.
    ' Панель инструментов печати.
    ''' <summary>
    ''' Print panel followed by twelve labels, one for each slot from 10 to 120.
    ''' </summary>

    ' Текст названия печати.

    ' Меню печати аккордов.

    ''' <summary>
    ''' Twelve pictures for printed chords, numbered like the slots, so that slot N lines up with
    ''' label N and picture N.
    ''' </summary>


    ' Окно сохранения названий аккордов.
    ' Кнопка выбора папки сохранения.

    ' Окно папок в которые можно сохранять аккорды.

    ' Кнопка закрытия окна сохранения аккордов.

    ' Кнопка сохранения аккордов.

    ' Текст папки сохранения.

    ' Текст названия аккордов.

    ' Надпись над полем ввода названий аккордов.

    ' Память пути для сохранения аккордов.


    ' Окно справки.
    ''' <summary>
    ''' The help window has separate labels for its headings and help text, plus separate Russian
    ''' and English help captions and two pictures.
    ''' </summary>


    ' Окно о программе.
    ''' <summary>
    ''' The about window has a version label, a caption and a link label.
    ''' </summary>


    ' Окно сообщений строк.
    ''' <summary>
    ''' The slot message window has an OK button, a message label and a separate label named
    ''' проверка_языка0.
    ''' </summary>

    ' Окно полезных объектов.
    ''' <summary>
    ''' Each name string is built from the field name. Take the part after _Полезные_объекты0, drop
    ''' the trailing 0, and replace every underscore after the first with a space. For example,
    ''' _Полезные_объекты0_Файлы_и_папки0 gets "_Файлы и папки". Keep the string and the field name
    ''' in step when adding or renaming one.
    ''' </summary>
End Module

#End Region
