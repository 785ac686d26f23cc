#Region " Собственный код "

#Region " Первоначкальные установки "

Partial Module CodeAlg



End Module

#End Region

#End Region
