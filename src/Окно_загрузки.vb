#Region " Собственный код "

#Region " Окно загрузки "

#End Region

#End Region
