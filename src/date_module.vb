Namespace Global.libs
    Public Module date_module
        ''' <summary>The current date and time.</summary>
        Public Function NowDate() As Date
            Return Date.Now
        End Function
    End Module
End Namespace
