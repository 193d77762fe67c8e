Namespace Global.libs
    Public Module date_module
        ''' <summary>Today's date, without the time.</summary>
        Public Function NowDate() As Date
            Return Date.Today
        End Function
    End Module
End Namespace
