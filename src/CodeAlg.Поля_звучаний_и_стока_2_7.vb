' Declares public, module-wide WithEvents fields holding the window's named objects, so any code
' in the CodeAlg module can reach them and event handlers can attach to them. Option Strict Off
' lets calls on these fields bind late and allows implicit narrowing conversions, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Partial Module CodeAlg

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new object detaches Handles-bound handlers
    ''' from the old one and attaches them to the new one; Nothing leaves no handlers attached.
    ''' </summary>
    Public WithEvents Окно_программы0Браузер_1_звучания0 As runW
    Public WithEvents Окно_программы0Панель_3_звучания0 As runP
    Public WithEvents Окно_программы0Браузер_3_звучания0 As runW
    Public WithEvents Окно_программы0Панель_2_звучания0 As runP
    Public WithEvents Окно_программы0Браузер_2_звучания0 As runW
    Public WithEvents Окно_программы0Память_каталога0 As runM
    Public WithEvents Окно_программы0Адрес_ячейки0 As runLb
    Public WithEvents Окно_программы0Текст_Названия_аккорда0 As runT
    Public WithEvents Окно_программы0Текст_1_звучания0 As runT
    Public WithEvents Окно_программы0Текст_3_звучания0 As runT
    Public WithEvents Окно_программы0Текст_2_звучания0 As runT
    Public WithEvents Окно_программы0Кнопка_стока0 As runB
    ''' <summary>
    ''' From here the fields repeat a set of Панель, Название, Браузер and Закрыть per numbered сток
    ''' suffix.
    ''' </summary>
    Public WithEvents Окно_программы0Панель_стока_20 As runP
    Public WithEvents Окно_программы0Название_стока_20 As runLb
    Public WithEvents Окно_программы0Браузер_стока_20 As runW
    Public WithEvents Окно_программы0Закрыть_сток_20 As runB
    Public WithEvents Окно_программы0Панель_стока_30 As runP
    Public WithEvents Окно_программы0Название_стока_30 As runLb
    Public WithEvents Окно_программы0Браузер_стока_30 As runW
    Public WithEvents Окно_программы0Закрыть_сток_30 As runB
    Public WithEvents Окно_программы0Панель_стока_40 As runP
    Public WithEvents Окно_программы0Название_стока_40 As runLb
    Public WithEvents Окно_программы0Браузер_стока_40 As runW
    Public WithEvents Окно_программы0Закрыть_сток_40 As runB
    Public WithEvents Окно_программы0Панель_стока_50 As runP
    Public WithEvents Окно_программы0Название_стока_50 As runLb
    Public WithEvents Окно_программы0Браузер_стока_50 As runW
    Public WithEvents Окно_программы0Закрыть_сток_50 As runB
    Public WithEvents Окно_программы0В_сток_10 As runB
    Public WithEvents Окно_программы0В_сток_20 As runB
    Public WithEvents Окно_программы0В_сток_30 As runB
    Public WithEvents Окно_программы0Панель_стока_60 As runP
    Public WithEvents Окно_программы0Название_стока_60 As runLb
    Public WithEvents Окно_программы0Браузер_стока_60 As runW
    Public WithEvents Окно_программы0Закрыть_сток_60 As runB
    Public WithEvents Окно_программы0Панель_стока_70 As runP

End Module
