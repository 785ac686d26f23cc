Partial Module CodeAlg
#Region "Окно_загрузки"
#End Region

#Region "Окно_программы"
#End Region

#Region "Окно_распечатки"
#End Region

#Region "Окно_сохранения_аккордов"
#End Region

#Region "Окно_справки"
#End Region

#Region "Окно_о_программе"
#End Region

#Region "Окно_сообщения_стока"
#End Region

#Region "Полезные объекты"
#End Region
End Module
