''' <summary>
''' Gives each row action a numeric code; NoAction is 0, so an unset FlagAcao field defaults to it.
''' </summary>
Module GlobalBLL
    Public Enum FlagAcao
        Insert = 1
        Update = 2
        Delete = 3
        NoAction = 0
    End Enum
End Module
