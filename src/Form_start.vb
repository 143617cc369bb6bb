''' <summary>
''' The splash screen that My.MyApplication shows while Form_scand loads.
''' </summary>
Public Class Form_start

End Class
