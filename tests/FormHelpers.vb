Imports System.Collections.Concurrent
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

' One WinForms message loop at a time: the forms' timers run while a test pumps messages.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module FormHelpers
    ''' <summary>
    ''' Pumps the forms' messages, so their timers tick, until the condition holds.
    ''' </summary>
    Public Sub Pump(ByVal Until As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Watch = Stopwatch.StartNew()
        Do Until Until() OrElse Watch.Elapsed.TotalSeconds > Seconds
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(Until(), "not reached within " & Seconds & " s")
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs (MsgBox, FolderBrowserDialog), one action each in order,
    ''' closing each one that its action leaves open. Returns the count answered so far.
    ''' </summary>
    Public Function AnswerDialogs(ByVal ParamArray Actions As Action(Of Form)()) As Func(Of Integer)
        Dim Answered As Integer = 0
        Dim Answerer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Answerer.Tick,
            Sub()
                Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If Dialog Is Nothing Then Return
                Actions(Answered)(Dialog)
                If Not Dialog.IsDisposed Then Dialog.Close()
                Answered += 1
                If Answered = Actions.Length Then Answerer.Stop()
            End Sub
        Answerer.Start()
        Return Function() Answered
    End Function

    ''' <summary>
    ''' Reports a port through COM_Setting, as the form's COM Settings button opens it.
    ''' </summary>
    Public Sub Report(ByVal Form As galdanor.Main, ByVal Port As String)
        Form.COMSettings_Button.PerformClick()
        Dim Dialog = galdanor.My.MyProject.Forms.COM_Setting
        Dialog.Port_ComboBox.Text = Port
        Dialog.Connect_Button.PerformClick()
    End Sub

    Public ReadOnly Dismiss As Action(Of Form) = Sub(Dialog) Dialog.Close()

    Public Function Press(ByVal Text As String) As Action(Of Form)
        Return Sub(Dialog) Dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = Text).PerformClick()
    End Function

    ''' <summary>
    ''' Answers a FolderBrowserDialog with a folder: sets it on the dialog that owns the form, then
    ''' presses OK.
    ''' </summary>
    Public Function Choose(ByVal Folder As String) As Action(Of Form)
        Return Sub(Dialog)
                   Dim Owner = Dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                   CType(Owner.GetValue(Dialog), FolderBrowserDialog).SelectedPath = Folder
                   Press("OK")(Dialog)
               End Sub
    End Function
End Module

''' <summary>
''' The board's end of a socat pseudo-terminal pair. A background thread reads each settings
''' frame that the program sends and writes what Responder makes of it (Nothing: no reply), its
''' first Split bytes 400 ms before the rest.
''' </summary>
Public Class SerialLine
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Frames As New ConcurrentQueue(Of Byte())
    Public Responder As Func(Of Byte(), Byte()) = AddressOf Board.Answer
    Public Split As Integer = 15
    Private ReadOnly Socat As Process
    Private ReadOnly Port As SerialPort
    Private Stopped As Boolean = False

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Socat = Process.Start("socat", String.Format("pty,raw,echo=0,link={0} pty,raw,echo=0,link={1}", Program_Port, Folder & "/board"))
        Pump(Function() File.Exists(Program_Port) AndAlso File.Exists(Folder & "/board"), 5)
        Port = New SerialPort(Folder & "/board", 9600) With {.ReadTimeout = 200}
        Port.Open()
        Dim Reader As New Thread(AddressOf Serve) With {.IsBackground = True}
        Reader.Start()
    End Sub

    Public ReadOnly Property Program_Port As String
        Get
            Return Folder & "/program"
        End Get
    End Property

    Private Sub Serve()
        Dim Frame(14) As Byte
        Dim Count As Integer = 0
        Do Until Stopped
            Try
                Count += Port.Read(Frame, Count, 15 - Count)
            Catch ex As TimeoutException
                Continue Do
            End Try
            If Count = 15 Then
                Dim Reply As Byte() = Responder(Frame)
                If Reply IsNot Nothing Then
                    Port.Write(Reply, 0, Split)
                    If Split < 15 Then Thread.Sleep(400)
                    Port.Write(Reply, Split, 15 - Split)
                End If
                Frames.Enqueue(Frame.Clone())
                Count = 0
            End If
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Stopped = True
        Thread.Sleep(300)
        Port.Close()
        Socat.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class
