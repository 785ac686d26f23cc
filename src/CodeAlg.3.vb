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
    Public Окно_программы0Браузер_1_звучания0 As New runW

    Public Окно_программы0Панель_3_звучания0 As New runP

    Public Окно_программы0Браузер_3_звучания0 As New runW

    Public Окно_программы0Панель_2_звучания0 As New runP

    Public Окно_программы0Браузер_2_звучания0 As New runW

    Public Окно_программы0Память_каталога0 As New runM

    Public Окно_программы0Адрес_ячейки0 As New runLb

    ' Текст названия аккорда.
    Public Окно_программы0Текст_Названия_аккорда0 As New runT

    ''' <summary>
    ''' Text for the first sound row, alongside Панель_1_звучания0 and Браузер_1_звучания0.
    ''' </summary>
    Public Окно_программы0Текст_1_звучания0 As New runT

    ' Текст 3 звучаний. 
    Public Окно_программы0Текст_3_звучания0 As New runT

    ' Текст 2 звучаний. 
    Public Окно_программы0Текст_2_звучания0 As New runT

    Public Окно_программы0Кнопка_стока0 As New runB

    ' Панель строки 20.
    Public Окно_программы0Панель_стока_20 As New runP
    ''' <summary>
    ''' Each slot from 20 to 50 is a group of four fields, declared in this order: panel, name
    ''' label, browser and close button.
    ''' </summary>
    Public Окно_программы0Название_стока_20 As New runLb
    Public Окно_программы0Браузер_стока_20 As New runW
    Public Окно_программы0Закрыть_сток_20 As New runB
    Public Окно_программы0Панель_стока_30 As New runP
    Public Окно_программы0Название_стока_30 As New runLb
    Public Окно_программы0Браузер_стока_30 As New runW
    Public Окно_программы0Закрыть_сток_30 As New runB
    Public Окно_программы0Панель_стока_40 As New runP
    Public Окно_программы0Название_стока_40 As New runLb
    Public Окно_программы0Браузер_стока_40 As New runW
    Public Окно_программы0Закрыть_сток_40 As New runB
    Public Окно_программы0Панель_стока_50 As New runP
    Public Окно_программы0Название_стока_50 As New runLb
    Public Окно_программы0Браузер_стока_50 As New runW
    Public Окно_программы0Закрыть_сток_50 As New runB

    ' Стока 10.
    Public Окно_программы0В_сток_10 As New runB

    ' Стока 20.
    Public Окно_программы0В_сток_20 As New runB

    ' Стока 30.
    Public Окно_программы0В_сток_30 As New runB

    ''' <summary>
    ''' Slots 60 to 120 repeat the same four-field group. The group for slot 10 is declared further
    ''' down, after the program menu fields.
    ''' </summary>
    Public Окно_программы0Панель_стока_60 As New runP
    Public Окно_программы0Название_стока_60 As New runLb
    Public Окно_программы0Браузер_стока_60 As New runW
    Public Окно_программы0Закрыть_сток_60 As New runB
    Public Окно_программы0Панель_стока_70 As New runP
    Public Окно_программы0Название_стока_70 As New runLb
    Public Окно_программы0Браузер_стока_70 As New runW
    Public Окно_программы0Закрыть_сток_70 As New runB
    Public Окно_программы0Панель_стока_80 As New runP
    Public Окно_программы0Название_стока_80 As New runLb
    Public Окно_программы0Браузер_стока_80 As New runW
    Public Окно_программы0Закрыть_сток_80 As New runB
    Public Окно_программы0Панель_стока_90 As New runP
    Public Окно_программы0Название_стока_90 As New runLb
    Public Окно_программы0Браузер_стока_90 As New runW
    Public Окно_программы0Закрыть_сток_90 As New runB
    Public Окно_программы0Панель_стока_100 As New runP
    Public Окно_программы0Название_стока_100 As New runLb
    Public Окно_программы0Браузер_стока_100 As New runW
    Public Окно_программы0Закрыть_сток_100 As New runB
    Public Окно_программы0Панель_стока_110 As New runP
    Public Окно_программы0Название_стока_110 As New runLb
    Public Окно_программы0Браузер_стока_110 As New runW
    Public Окно_программы0Закрыть_сток_110 As New runB
    Public Окно_программы0Панель_стока_120 As New runP
    Public Окно_программы0Название_стока_120 As New runLb
    Public Окно_программы0Браузер_стока_120 As New runW
    Public Окно_программы0Закрыть_сток_120 As New runB
    Public Окно_программы0Меню_программы0 As New runMM
    Public Окно_программы0Меню_программы_GC0 As New runMMs
    Public Окно_программы0Меню_программы_GC_Печать0 As New runMMs
    ''' <summary>
    ''' Slot 10's panel, name label, browser and close button sit here rather than with the other
    ''' slot groups, so a search for slot fields has to cover this spot too.
    ''' </summary>
    Public Окно_программы0Панель_стока_10 As New runP

    Public Окно_программы0Название_стока_10 As New runLb
    Public Окно_программы0Браузер_стока_10 As New runW
    Public Окно_программы0Закрыть_сток_10 As New runB
    Public Окно_программы0Меню_программы_GC_Открыть0 As New runMMs
    Public Окно_программы0Меню_программы_GC_Сохранить0 As New runMMs
    ' Таблица состояния строки.
    Public Окно_программы0Таблица_состояния_стока0 As New runTl
    ' Окно открытия аккордов.
    Public Окно_программы0Окно_открытия_аккордов0 As New runOD
    Public Окно_программы0Меню_программы_GC_Справка0 As New runMMs
    Public Окно_программы0Меню_программы_GC_Новые_аккорды0 As New runMMs
    Public Окно_программы0Меню_программы_GC_Помощь0 As New runMMs
    Public Окно_программы0Меню_программы_GC_О_программе0 As New runMMs
    ' Глазки программы.
    Public Окно_программы0Глазки0 As New runPb
    ''' <summary>
    ''' Language submenu with one item for each interface language, Russian and English.
    ''' </summary>
    Public Окно_программы0Меню_программы_GC_Язык0 As New runMMs
    Public Окно_программы0Меню_Русский_язык0 As New runMMs
    Public Окно_программы0Меню_Английский_язык0 As New runMMs


    ' Окно распечатки.
    Public Окно_распечатки0Окно_распечатки0 As New runF
    ' Окно печати аккордов.
    Public Окно_распечатки0Окно_печати0 As New runPrD
    ' Панель инструментов печати.
    Public Окно_распечатки0Панель_инструментов_печати0 As New runP
    ''' <summary>
    ''' Print panel followed by twelve labels, one for each slot from 10 to 120.
    ''' </summary>
    Public Окно_распечатки0Панель_печати_аккордов0 As New runP
    Public Окно_распечатки0Надпись_печати_10 As New runLb
    Public Окно_распечатки0Надпись_печати_20 As New runLb
    Public Окно_распечатки0Надпись_печати_30 As New runLb
    Public Окно_распечатки0Надпись_печати_40 As New runLb
    Public Окно_распечатки0Надпись_печати_50 As New runLb
    Public Окно_распечатки0Надпись_печати_60 As New runLb
    Public Окно_распечатки0Надпись_печати_70 As New runLb
    Public Окно_распечатки0Надпись_печати_80 As New runLb
    Public Окно_распечатки0Надпись_печати_90 As New runLb
    Public Окно_распечатки0Надпись_печати_100 As New runLb
    Public Окно_распечатки0Надпись_печати_110 As New runLb
    Public Окно_распечатки0Надпись_печати_120 As New runLb

    ' Текст названия печати.
    Public Окно_распечатки0Текст_названия_печати0 As New runT

    ' Меню печати аккордов.
    Public Окно_распечатки0Меню_печати0 As New runMM

    Public Окно_распечатки0Меню_печати_Предварительный_просмотр0 As New runMMs
    ''' <summary>
    ''' Twelve pictures for printed chords, numbered like the slots, so that slot N lines up with
    ''' label N and picture N.
    ''' </summary>
    Public Окно_распечатки0Рисунок10 As New runPb
    Public Окно_распечатки0Рисунок20 As New runPb
    Public Окно_распечатки0Рисунок30 As New runPb
    Public Окно_распечатки0Рисунок40 As New runPb
    Public Окно_распечатки0Рисунок50 As New runPb
    Public Окно_распечатки0Рисунок60 As New runPb
    Public Окно_распечатки0Рисунок70 As New runPb
    Public Окно_распечатки0Рисунок80 As New runPb
    Public Окно_распечатки0Рисунок90 As New runPb
    Public Окно_распечатки0Рисунок100 As New runPb
    Public Окно_распечатки0Рисунок110 As New runPb
    Public Окно_распечатки0Рисунок120 As New runPb
    Public Окно_распечатки0Меню_печати_Настройки_печати0 As New runMMs
    Public Окно_распечатки0Меню_печати_Печать0 As New runMMs


    ' Окно сохранения названий аккордов.
    Public Окно_сохранения_аккордов0Окно_сохранения_аккордов0 As New runF
    Public Окно_сохранения_аккордов0Надпись_папки_сохранения0 As New runLb
    ' Кнопка выбора папки сохранения.
    Public Окно_сохранения_аккордов0Кнопка_выбора_папки_сохранения0 As New runB

    ' Окно папок в которые можно сохранять аккорды.
    Public Окно_сохранения_аккордов0Окно_папок0 As New runPD

    ' Кнопка закрытия окна сохранения аккордов.
    Public Окно_сохранения_аккордов0Кнопка_закрытия0 As New runB

    ' Кнопка сохранения аккордов.
    Public Окно_сохранения_аккордов0Кнопка_сохранения0 As New runB

    ' Текст папки сохранения.
    Public Окно_сохранения_аккордов0Текст_папки_сохранения0 As New runT

    ' Текст названия аккордов.
    Public Окно_сохранения_аккордов0Текст_названия_аккордов0 As New runT

    ' Надпись над полем ввода названий аккордов.
    Public Окно_сохранения_аккордов0Надпись_названия_аккордов0 As New runLb

    ' Память пути для сохранения аккордов.
    Public Окно_сохранения_аккордов0Память_пути0 As New runM


    ' Окно справки.
    Public Окно_справки0Окно_справки0 As New runF
    ''' <summary>
    ''' The help window has separate labels for its headings and help text, plus separate Russian
    ''' and English help captions and two pictures.
    ''' </summary>
    Public Окно_справки0Как_читать_аккорды0 As New runLb
    Public Окно_справки0Текст_справки0 As New runLb
    Public Окно_справки0Рисунок10 As New runPb
    Public Окно_справки0Надпись_помощи_русская0 As New runLb
    Public Окно_справки0Надпись_помощи_английская0 As New runLb
    Public Окно_справки0Как_пользоваться_программой0 As New runLb
    Public Окно_справки0изображение_как_пользоваться0 As New runPb


    ' Окно о программе.
    Public Окно_о_программе0Окно_о_программе0 As New runF
    ''' <summary>
    ''' The about window has a version label, a caption and a link label.
    ''' </summary>
    Public Окно_о_программе0Версия0 As New runLb
    Public Окно_о_программе0Надпись10 As New runLb
    Public Окно_о_программе0Ссылка10 As New runLLb


    ' Окно сообщений строк.
    Public Окно_сообщения_стока0Окно_сообщения_стока0 As New runF
    ''' <summary>
    ''' The slot message window has an OK button, a message label and a separate label named
    ''' проверка_языка0.
    ''' </summary>
    Public Окно_сообщения_стока0Кнопка_ОК0 As New runB
    Public Окно_сообщения_стока0Надпись_сообщения_стока0 As New runLb
    Public Окно_сообщения_стока0проверка_языка0 As New runLb

    ' Окно полезных объектов.
    Public _Полезные_объекты0_Полезные_объекты0 As New runF
    ''' <summary>
    ''' Each name string is built from the field name. Take the part after _Полезные_объекты0, drop
    ''' the trailing 0, and replace every underscore after the first with a space. For example,
    ''' _Полезные_объекты0_Файлы_и_папки0 gets "_Файлы и папки". Keep the string and the field name
    ''' in step when adding or renaming one.
    ''' </summary>
    Public _Полезные_объекты0_Экран0 As New PoleznieObj("_Экран")
    Public _Полезные_объекты0_Файлы_и_папки0 As New PoleznieObj("_Файлы и папки")
    Public _Полезные_объекты0_Прерывания0 As New PoleznieObj("_Прерывания")
    Public _Полезные_объекты0_Система0 As New PoleznieObj("_Система")
    Public _Полезные_объекты0_Реестр0 As New PoleznieObj("_Реестр")
    Public _Полезные_объекты0_Вызвать_событие0 As New PoleznieObj("_Вызвать событие")
    Public _Полезные_объекты0_Текст0 As New PoleznieObj("_Текст")
    Public _Полезные_объекты0_Показать_сообщение0 As New PoleznieObj("_Показать сообщение")
    Public _Полезные_объекты0_Дата0 As New PoleznieObj("_Дата")
    Public _Полезные_объекты0_Расширенные_возможности0 As New PoleznieObj("_Расширенные возможности")
End Module

#End Region
