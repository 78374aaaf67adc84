''' <summary>
''' Whom a printed document is for, as the print code receives it in iWho. Students and extra
''' swimmers are read from [Students], everyone else from [Staff].
''' </summary>
Public Class Enums
    Public Enum rosters
        students = 0
        staff = 1
        extra = 2
        extra_swimmers = 3
    End Enum
End Class
