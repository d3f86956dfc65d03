''' <summary>
''' Controls shared between programs, optionally handed to Init. No program of this project
''' shares any.
''' </summary>
Public Class CLE__EVNT
End Class
