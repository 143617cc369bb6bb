' Stand-in for the IrisSkin skin library (Sunisoft.IrisSkin), which can't be had here.
' It lets Form_scand_Load run and skins nothing: the serial number is kept as given and never
' read or judged, the skin file is never opened, and added forms keep their own look.

Namespace Global.Sunisoft.IrisSkin

    Public Class SkinEngine

        Public Property SerialNumber As String

        Public Property SkinFile As String

        Public Sub AddForm(form As Form)
        End Sub

    End Class

End Namespace
