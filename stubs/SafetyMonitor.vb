' Stand-in for the ASCOM platform's ASCOM.DriverAccess.SafetyMonitor, which on Windows reaches its
' driver through COM. Here CreateObject makes the class whose ProgId fits, and each member is handed
' on to that driver.
Namespace ASCOM.DriverAccess
    Public Class SafetyMonitor
        Implements IDisposable

        Private driver As Object

        Public Sub New(ByVal progId As String)
            driver = CreateObject(progId)
        End Sub

        Public Property Connected() As Boolean
            Get
                Return driver.Connected
            End Get
            Set(ByVal value As Boolean)
                driver.Connected = value
            End Set
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return driver.Name
            End Get
        End Property

        Public ReadOnly Property DriverVersion() As String
            Get
                Return driver.DriverVersion
            End Get
        End Property

        Public ReadOnly Property IsSafe() As Boolean
            Get
                Return driver.IsSafe
            End Get
        End Property

        ' Lets go of the driver, as the platform's releases its COM object.
        Public Sub Dispose() Implements IDisposable.Dispose
            driver = Nothing
        End Sub
    End Class
End Namespace
