''' <summary>
''' A form class with no members of its own.
''' </summary>
Public Class report_form
End Class
