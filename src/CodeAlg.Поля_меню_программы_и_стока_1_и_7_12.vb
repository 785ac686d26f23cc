''' <summary>
''' Module members are shared, so the program has one set of these control references and every part
''' of it reads and replaces the same ones.
''' </summary>
Module CodeAlg

    #Region " Конструктор - объявление переменных "

    #Region " Графическое представление "
    ' МЕНЮ
    Public WithEvents Окно_программы0Окно_открытия_аккордов0 As runOD

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields. Assigning a new object moves the
    ''' handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents Окно_программы0Меню_программы0 As runMM
    ''' <summary>
    ''' All menu items share one type, so one handler may list several of them in its Handles clause
    ''' and tell them apart by sender.
    ''' </summary>
    Public WithEvents Окно_программы0Меню_программы_GC0 As runMMs
    Public WithEvents Окно_программы0Меню_программы_GC_Новые_аккорды0 As runMMs
    Public WithEvents Окно_программы0Меню_программы_GC_Открыть0 As runMMs
    Public WithEvents Окно_программы0Меню_программы_GC_Сохранить0 As runMMs
    Public WithEvents Окно_программы0Меню_программы_GC_Печать0 As runMMs
    Public WithEvents Окно_программы0Меню_программы_GC_Справка0 As runMMs
    #End Region

    #Region " Накопительные таблицы "
    ' Таблицы состояния
    Public WithEvents Окно_программы0Таблица_состояния_стока0 As runTl
    #End Region
    #End Region

    #Region " Панели строки со струнами 10, ... , 120 "

    #Region " Панель 10 "
    ''' <summary>
    ''' The number suffix ties the label, browser and close button below to this panel. Keep the
    ''' same suffix on all four fields when adding a row.
    ''' </summary>
    Public WithEvents Окно_программы0Панель_стока_10 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_10 As runLb     ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_10 As runW       ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_10 As runB        ' закрытие панели
    #End Region

    #Region " Панель 70 "
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_70 As runLb     ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_70 As runW       ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_70 As runB        ' закрытие панели
    #End Region

    #Region " Панель 80 "
    Public WithEvents Окно_программы0Панель_стока_80 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_80 As runLb     ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_80 As runW       ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_80 As runB        ' закрытие панели
    #End Region

    #Region " Панель 90 "
    Public WithEvents Окно_программы0Панель_стока_90 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_90 As runLb     ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_90 As runW       ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_90 As runB        ' закрытие панели
    #End Region

    #Region " Панель 100 "
    Public WithEvents Окно_программы0Панель_стока_100 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_100 As runLb    ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_100 As runW      ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_100 As runB       ' закрытие панели
    #End Region

    #Region " Панель 110 "
    Public WithEvents Окно_программы0Панель_стока_110 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_110 As runLb    ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_110 As runW      ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_110 As runB       ' закрытие панели
    #End Region

    #Region " Панель 120 "
    Public WithEvents Окно_программы0Панель_стока_120 As runP
    ' назание струны
    Public WithEvents Окно_программы0Название_стока_120 As runLb    ' Название струны
    ' браузер
    Public WithEvents Окно_программы0Браузер_стока_120 As runW      ' сам текст
    ' закрывающая кнопка
    Public WithEvents Окно_программы0Закрыть_сток_120 As runB       ' закрытие панели
    #End Region

    #End Region

End Module
