#Region " Собственный код "

#End Region
