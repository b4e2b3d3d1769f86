' Stand-in safety-monitor device and its driver, ProgID StandIn.SafetyMonitor. IsSafe is read at
' each call from the text file named by the environment variable SAFETYMONITOR_STATE, which holds
' True or False; a missing file or other text is an error.
Namespace StandIn
    <System.Runtime.InteropServices.ProgId("StandIn.SafetyMonitor")> _
    Public Class SafetyMonitor

        Public Property Connected() As Boolean

        Public ReadOnly Property Name() As String
            Get
                Return "Stand-in safety monitor"
            End Get
        End Property

        Public ReadOnly Property DriverVersion() As String
            Get
                Return "0.1"
            End Get
        End Property

        Public ReadOnly Property IsSafe() As Boolean
            Get
                Return Boolean.Parse(System.IO.File.ReadAllText(Environment.GetEnvironmentVariable("SAFETYMONITOR_STATE")))
            End Get
        End Property
    End Class
End Namespace
