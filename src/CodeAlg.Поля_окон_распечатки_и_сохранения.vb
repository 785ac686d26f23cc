Partial Module CodeAlg
#Region " ИНИЦИАЛИЗАЦИЯ ОБЪЕКТОВ И ПЕРЕМЕННЫХ"
    '============================================================================================================================
    '                  ОПИСАНИЕ ОБЪЕКТОВ И МОДУЛЬНЫХ ПЕРЕМЕННЫХ ( КЛАССЫ Run..... )
    '============================================================================================================================
    'ПРИМЕЧАНИЕ:
    ' Так как в VB2008 непонятная проблема даже при использовании данных методик (событий и тд) при переименовании объектов 
    '(переименовании классов объявленных переменных, названия классов в коде теми же переменными не меняются обратно) часто 
    'ломается программа и разнообразные другие проблемы возникают при переименовании объектов (только с некоторыми встречались).
    'Чтобы их решить сырые объявления объектов через обычные классы были заменены на альтернативный вариант через классы.
    'В дальнейшем при подобных ситуациях будет так: Все будет работать структуре, но при таком хаосе тем более существенно 
    'стоит придерживаться структуры: четко описывать изменения в log, возвращать изменения до этих пор, проверять работоспособность
    'на каждом этапе создания новых объектов (Windows, панелей, кнопок, текстов и тд) на всех их свойствах (особенно нужно помнить
    '1) о том, что одних панелей различных свойств может быть до
    '15-20 (например, печатаемые панели, их подпанели, панели аккордов...); 2) про свойства расположения и размеров).

#Region " Окно_программы (FormProgram)"
    '==============================================
    '           "Окно_программы" (FormProgram)
    '==============================================
    Public WithEvents Окно_программы0Меню_программы_GC_Помощь0 As runMMs
    ''' <summary>
    ''' Module fields exist once for the whole program, so every form reads and writes the same
    ''' wrappers. Each stays Nothing until it is assigned, and no Handles clause bound to it can
    ''' fire before then.
    ''' </summary>
    Public WithEvents Окно_программы0Меню_программы_GC_О_программе0 As runMMs
    Public WithEvents Окно_программы0Глазки0 As runPb
    Public WithEvents Окно_программы0Меню_программы_GC_Язык0 As runMMs
    Public WithEvents Окно_программы0Меню_Русский_язык0 As runMMs
    Public WithEvents Окно_программы0Меню_Английский_язык0 As runMMs

#End Region

#Region " Окно_распечатки (FormPrintChordsName)"
    '===================================================
    '             "Окно_распечатки" (FormPrintChordsName)
    '===================================================

    Public WithEvents Окно_распечатки0Окно_распечатки0 As runF                    'F - класс Run объекта Form (окна)
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object moves every Handles-bound
    ''' handler to that object, and assigning Nothing detaches them. Handlers follow the field, not
    ''' any other variable that holds the same object.
    ''' </summary>
    Public WithEvents Окно_распечатки0Окно_печати0 As runPrD

    Public WithEvents Окно_распечатки0Панель_инструментов_печати0 As runP          'P - класс Run объекта Panel (панели)
    Public WithEvents Окно_распечатки0Панель_печати_аккордов0 As runP

    ''' <summary>
    ''' A trailing 0 closes every name in this module, so _10 through _120 are twelve labels
    ''' numbered 1 to 12, one caption for each chord slot on the printed sheet.
    ''' </summary>
    Public WithEvents Окно_распечатки0Надпись_печати_10 As runLb                   'Lb - класс Run объекта Label (надписи)
    Public WithEvents Окно_распечатки0Надпись_печати_20 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_30 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_40 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_50 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_60 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_70 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_80 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_90 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_100 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_110 As runLb
    Public WithEvents Окно_распечатки0Надпись_печати_120 As runLb

    Public WithEvents Окно_распечатки0Текст_названия_печати0 As runT              'T - класс Run объекта TextBox (текста)

    Public WithEvents Окно_распечатки0Меню_печати0 As runMM                        'MM - класс Run объекта MenuStrip (менюстрипа)
    Public WithEvents Окно_распечатки0Меню_печати_Предварительный_просмотр0 As runMMs 'MMs - класс Run объекта ToolStripMenuItem


    ''' <summary>
    ''' These use the same numbering as the labels. Рисунок10 through Рисунок120 are pictures 1 to
    ''' 12, matching the twelve labels above.
    ''' </summary>
    Public WithEvents Окно_распечатки0Рисунок10 As runPb                          'Pb - класс Run объекта PictureBox (рис. аккорда)
    Public WithEvents Окно_распечатки0Рисунок20 As runPb
    Public WithEvents Окно_распечатки0Рисунок30 As runPb
    Public WithEvents Окно_распечатки0Рисунок40 As runPb
    Public WithEvents Окно_распечатки0Рисунок50 As runPb
    Public WithEvents Окно_распечатки0Рисунок60 As runPb
    Public WithEvents Окно_распечатки0Рисунок70 As runPb
    Public WithEvents Окно_распечатки0Рисунок80 As runPb
    Public WithEvents Окно_распечатки0Рисунок90 As runPb
    Public WithEvents Окно_распечатки0Рисунок100 As runPb
    Public WithEvents Окно_распечатки0Рисунок110 As runPb
    Public WithEvents Окно_распечатки0Рисунок120 As runPb

    Public WithEvents Окно_распечатки0Меню_печати_Настройки_печати0 As runMMs
    Public WithEvents Окно_распечатки0Меню_печати_Печать0 As runMMs
 
#End Region

#Region " Окно_сохранения_аккордов (FormSaveLibChords)"
    '===================================================
    '             "Окно_сохранения_аккордов" (FormSaveLibChords)
    '===================================================
    Public WithEvents Окно_сохранения_аккордов0Окно_сохранения_аккордов0 As runF
    ''' <summary>
    ''' Every field name starts with its window's name. This keeps controls with the same role in
    ''' different windows from clashing, since all of these share one module scope.
    ''' </summary>
    Public WithEvents Окно_сохранения_аккордов0Надпись_папки_сохранения0 As runLb
    Public WithEvents Окно_сохранения_аккордов0Кнопка_выбора_папки_сохранения0 As runB
    Public WithEvents Окно_сохранения_аккордов0Окно_папок0 As runPD
    Public WithEvents Окно_сохранения_аккордов0Кнопка_закрытия0 As runB
    Public WithEvents Окно_сохранения_аккордов0Кнопка_сохранения0 As runB
    Public WithEvents Окно_сохранения_аккордов0Текст_папки_сохранения0 As runT
    Public WithEvents Окно_сохранения_аккордов0Текст_названия_аккордов0 As runT
    Public WithEvents Окно_сохранения_аккордов0Надпись_названия_аккордов0 As runLb
    Public WithEvents Окно_сохранения_аккордов0Память_пути0 As runM

#End Region

#Region " Окно_справки (FormHelp)"
    '===================================================
    '                 "Окно_справки" (FormHelp)
    '===================================================
    Public WithEvents Окно_справки0Окно_справки0 As runF
#End Region

#End Region

End Module
