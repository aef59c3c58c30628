' Stand-in for the event thread that a serial port has on Windows: Mono's SerialPort never raises DataReceived or
' PinChanged. Usage: mono SerialEvents.exe <path of CommPort.exe>. It runs the program in a new AppDomain (its
' folder as ApplicationBase, its .exe.config as configuration file), so that CommPort stays the entry assembly,
' and first starts there a background thread that raises those events for the open ports of the open forms.
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

Module SerialEvents

    Function Main(ByVal args() As String) As Integer
        Dim program As String = Path.GetFullPath(args(0))
        Dim setup As New AppDomainSetup With {
            .ApplicationBase = Path.GetDirectoryName(program),
            .ConfigurationFile = program & ".config"}
        Dim domain As AppDomain = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(program), Nothing, setup)
        Dim watcher As PortWatcher = CType(domain.CreateInstanceFromAndUnwrap(
            GetType(PortWatcher).Assembly.Location, GetType(PortWatcher).FullName), PortWatcher)
        watcher.Start()
        Return domain.ExecuteAssembly(program, args.Skip(1).ToArray())
    End Function

End Module

''' <summary>
''' Made in the program's domain. Every 50 ms it looks at the SerialPort fields of each open form and, for each
''' open port, raises DataReceived while bytes wait, and PinChanged for each of CD, CTS and DSR that differs from
''' its last look at that open port.
''' </summary>
Public Class PortWatcher
    Inherits MarshalByRefObject

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly LastPins As New Dictionary(Of SerialPort, Boolean())

    Public Sub Start()
        Dim thread As New Thread(AddressOf Watch) With {.IsBackground = True}
        thread.Start()
    End Sub

    Private Sub Watch()
        Do
            Thread.Sleep(50)
            Dim forms() As Form
            Try
                forms = Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
                Continue Do
            End Try
            For Each form As Form In forms
                For Each field As FieldInfo In form.GetType().GetFields(Flags Or BindingFlags.Public)
                    If field.FieldType Is GetType(SerialPort) Then
                        Dim port As SerialPort = CType(field.GetValue(form), SerialPort)
                        Try
                            Look(port)
                        Catch ex As Exception
                            ' A port closed under it: skipped until the next look.
                        End Try
                    End If
                Next
            Next
        Loop
    End Sub

    Private Sub Look(ByVal port As SerialPort)
        If Not port.IsOpen Then
            LastPins.Remove(port)
            Exit Sub
        End If
        If port.BytesToRead > 0 Then
            Raise(port, SerialData.Chars)
        End If
        Dim pins() As Boolean = {port.CDHolding, port.CtsHolding, port.DsrHolding}
        Dim last() As Boolean = Nothing
        If LastPins.TryGetValue(port, last) Then
            Dim changes() As SerialPinChange = {SerialPinChange.CDChanged, SerialPinChange.CtsChanged, SerialPinChange.DsrChanged}
            For i As Integer = 0 To 2
                If pins(i) <> last(i) Then Raise(port, changes(i))
            Next
        End If
        LastPins(port) = pins
    End Sub

    ''' <summary>
    ''' Raises DataReceived for a SerialData, or PinChanged for a SerialPinChange, through the internal method
    ''' that Mono's SerialPort holds for it and never calls (OnDataReceived, for both).
    ''' </summary>
    Private Shared Sub Raise(ByVal port As SerialPort, ByVal eventType As [Enum])
        Dim argsType As Type = If(TypeOf eventType Is SerialData, GetType(SerialDataReceivedEventArgs), GetType(SerialPinChangedEventArgs))
        Dim args As Object = Activator.CreateInstance(argsType, Flags, Nothing, New Object() {eventType}, Nothing)
        GetType(SerialPort).GetMethod("OnDataReceived", Flags, Nothing, New Type() {argsType}, Nothing).Invoke(port, New Object() {args})
    End Sub

End Class
