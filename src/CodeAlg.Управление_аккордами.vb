#Region " Собственный код "

#Region " Управление аккордами "

Partial Module CodeAlg


End Module

#End Region

#End Region
