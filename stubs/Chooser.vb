' Stand-in for the ASCOM platform's ASCOM.Utilities.Chooser: instead of listing the registered
' drivers, it asks for the driver's ProgID in an InputBox.
Namespace ASCOM.Utilities
    Public Class Chooser

        Public Property DeviceType() As String

        ' Returns the ProgID typed, or "" when cancelled.
        Public Function Choose(ByVal progId As String) As String
            Return InputBox("ProgID of the " & DeviceType & " driver:", "Choose " & DeviceType, progId)
        End Function
    End Class
End Namespace
