' Stand-in for what Mono's System.IO.Ports.SerialPort does not do: under Mono,
' ReceivedBytesThreshold throws NotImplementedException and DataReceived is never raised. This
' subclass keeps the threshold itself and, on Mono only, raises DataReceived from a polling
' thread whenever new bytes wait and at least the threshold of them, and lets that thread and the
' program read without failing. On the .NET Framework it is a plain SerialPort.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Namespace Stubs

    Public Class PolledSerialPort
        Inherits SerialPort

        Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Private m_Threshold As Integer = 1
        Private ReadOnly m_ReadLock As New Object
        Public Shadows Event DataReceived As SerialDataReceivedEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
            If Not OnMono Then AddHandler MyBase.DataReceived, Sub(s, e) RaiseEvent DataReceived(Me, e)
        End Sub

        Public Shadows Property ReceivedBytesThreshold As Integer
            Get
                Return If(OnMono, m_Threshold, MyBase.ReceivedBytesThreshold)
            End Get
            Set(ByVal Value As Integer)
                If OnMono Then m_Threshold = Value Else MyBase.ReceivedBytesThreshold = Value
            End Set
        End Property

        Public Shadows Sub Open()
            MyBase.Open()
            If OnMono Then
                Dim t As New Thread(AddressOf Poll)
                t.IsBackground = True
                t.Start()
            End If
        End Sub

        ' Under Mono a read whose bytes the other thread (the DataReceived handler) has just taken
        ' fails with EAGAIN: reads go one at a time and take only what is there.
        Public Shadows Function ReadExisting() As String
            SyncLock m_ReadLock
                Return If(BytesToRead > 0, MyBase.ReadExisting(), "")
            End SyncLock
        End Function

        Private Sub Poll()
            Dim args As SerialDataReceivedEventArgs = CType(Activator.CreateInstance(GetType(SerialDataReceivedEventArgs),
                BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Object() {SerialData.Chars}, Nothing), SerialDataReceivedEventArgs)
            Dim seen As Integer = 0
            Try
                Do While IsOpen
                    Dim n As Integer = BytesToRead
                    If n >= m_Threshold AndAlso n <> seen Then RaiseEvent DataReceived(Me, args)
                    seen = If(IsOpen, BytesToRead, 0)
                    Thread.Sleep(2)
                Loop
            Catch ex As InvalidOperationException
                ' The port was closed between IsOpen and BytesToRead.
            End Try
        End Sub
    End Class

End Namespace
