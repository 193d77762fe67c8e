' Stand-in for ActSystem, the maker's helper library, which cannot be had: the value conversions
' (Reform) and the clock (Setting) that the program calls.
Namespace ActSystem

    Public Class Reform
        Public Function SetBooleanToYN(ByVal value As Boolean) As String
            Return If(value, "Y", "N")
        End Function

        Public Function SetYNToBoolean(ByVal value As String) As Boolean
            Return Trim(value) = "Y"
        End Function

        ''' <summary>The date as MySQL date text, e.g. 2026-12-01.</summary>
        Public Function SetDateToSystem(ByVal value As Date) As String
            Return value.ToString("yyyy-MM-dd")
        End Function
    End Class

    Public Class Setting
        ''' <summary>Now as MySQL date-time text, e.g. 2026-12-01 13:05:00.</summary>
        Public Function GetDateTime() As String
            Return Now.ToString("yyyy-MM-dd HH:mm:ss")
        End Function
    End Class

End Namespace
