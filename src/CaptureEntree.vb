' Bare declaration: the issue that names this class fills it.
Public Class CaptureEntree
    Public Function NoKey() As Boolean
        Return True
    End Function
    Public Function ScanTouche(ByVal k As Microsoft.DirectX.DirectInput.Key) As Boolean
        Return False
    End Function
    Public Function Key_Pressed(ByVal k As Microsoft.DirectX.DirectInput.Key) As Boolean
        Return False
    End Function
    Public Sub Dispose()
    End Sub
End Class
