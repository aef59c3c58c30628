Imports System.Diagnostics
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The virtual cable from stubs/ (two linked pseudo-terminals), with a SerialPort at the device's end.
''' </summary>
Friend Class Cable
    Implements IDisposable

    Friend ReadOnly End1 As String = Path.Combine(Path.GetTempPath(), "ttyCommPort" & Guid.NewGuid.ToString("N"))
    Private ReadOnly End2 As String = End1 & "Device"
    Private ReadOnly Socat As Process
    Private ReadOnly Device As SerialPort

    Friend Sub New()
        Dim script As String = Path.Combine(Path.GetDirectoryName(GetType(Cable).Assembly.Location), "..", "..", "..", "..", "stubs", "cable")
        Socat = Process.Start("sh", String.Format("""{0}"" ""{1}"" ""{2}""", script, End1, End2))
        WaitFor(Function() File.Exists(End1) And File.Exists(End2))
        Device = New SerialPort(End2)
        Device.Open()
    End Sub

    ''' <summary>
    ''' Writes text at the device's end and, once it has arrived, raises DataReceived as the framework would.
    ''' </summary>
    Friend Sub Send(ByVal port As SerialPort, ByVal text As String)
        Device.Write(text)
        WaitFor(Function() port.BytesToRead >= text.Length)
        Raise(port, SerialData.Chars)
    End Sub

    ''' <summary>
    ''' What arrived at the device's end, once it holds at least length characters.
    ''' </summary>
    Friend Function Received(ByVal length As Integer) As String
        WaitFor(Function() Device.BytesToRead >= length)
        Return Device.ReadExisting()
    End Function

    ''' <summary>
    ''' Raises DataReceived, ErrorReceived or PinChanged on the port through the internal method that Mono
    ''' never calls, for a SerialData, SerialError or SerialPinChange.
    ''' </summary>
    Friend Shared Sub Raise(ByVal port As SerialPort, ByVal eventType As [Enum])
        Dim argsType As Type = If(TypeOf eventType Is SerialData, GetType(SerialDataReceivedEventArgs),
            If(TypeOf eventType Is SerialError, GetType(SerialErrorReceivedEventArgs), GetType(SerialPinChangedEventArgs)))
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim args As Object = Activator.CreateInstance(argsType, flags, Nothing, New Object() {eventType}, Nothing)
        Dim name As String = If(TypeOf eventType Is SerialError, "OnErrorReceived", "OnDataReceived")
        GetType(SerialPort).GetMethod(name, flags, Nothing, New Type() {argsType}, Nothing).Invoke(port, New Object() {args})
    End Sub

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim timeout As DateTime = DateTime.Now.AddSeconds(5)
        While Not condition() And DateTime.Now < timeout
            Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Device.Close()
        Socat.Kill()
        Socat.WaitForExit()
        ' A killed socat leaves its links behind.
        File.Delete(End1)
        File.Delete(End2)
    End Sub

End Class
