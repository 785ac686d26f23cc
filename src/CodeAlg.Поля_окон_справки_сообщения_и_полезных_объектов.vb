' Declares module-wide fields that hold objects in four groups, each group marked by a shared name
' prefix. Because the fields are declared WithEvents, any procedure in CodeAlg can bind to their
' events with a Handles clause, and that binding follows whatever object is assigned later. Every
' field starts as Nothing, so it must be assigned before its members are used.
Partial Module CodeAlg
    ''' <summary>
    ''' Module members are shared and Public, so code anywhere in the project can reach this field
    ''' without qualification.
    ''' </summary>
    Public WithEvents Окно_справки0Как_читать_аккорды0 As runLb

    Public WithEvents Окно_справки0Текст_справки0 As runLb

    Public WithEvents Окно_справки0Рисунок10 As runPb

    Public WithEvents Окно_справки0Надпись_помощи_русская0 As runLb

    Public WithEvents Окно_справки0Надпись_помощи_английская0 As runLb

    Public WithEvents Окно_справки0Как_пользоваться_программой0 As runLb

    Public WithEvents Окно_справки0изображение_как_пользоваться0 As runPb

    Public WithEvents Окно_о_программе0Окно_о_программе0 As runF

    Public WithEvents Окно_о_программе0Версия0 As runLb

    Public WithEvents Окно_о_программе0Надпись10 As runLb

    Public WithEvents Окно_о_программе0Ссылка10 As runLLb

    Public WithEvents Окно_сообщения_стока0Окно_сообщения_стока0 As runF

    Public WithEvents Окно_сообщения_стока0Кнопка_ОК0 As runB

    Public WithEvents Окно_сообщения_стока0Надпись_сообщения_стока0 As runLb

    Public WithEvents Окно_сообщения_стока0проверка_языка0 As runLb

    Public WithEvents _Полезные_объекты0_Полезные_объекты0 As runF

    ''' <summary>
    ''' The nine PoleznieObj fields below share one type and differ only by name, so each has its
    ''' own event bindings.
    ''' </summary>
    Public WithEvents _Полезные_объекты0_Экран0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Файлы_и_папки0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Прерывания0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Система0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Реестр0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Вызвать_событие0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Текст0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Показать_сообщение0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Дата0 As PoleznieObj

    Public WithEvents _Полезные_объекты0_Расширенные_возможности0 As PoleznieObj
End Module
