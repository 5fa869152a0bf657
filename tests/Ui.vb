Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs test bodies on one thread, where the program's default form instances live, and answers
''' the message boxes the program shows on the way with Reply; their texts are kept in Messages.
''' </summary>
Public NotInheritable Class Ui
    Private Shared ReadOnly work As New BlockingCollection(Of Action)
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared Reply As DialogResult = DialogResult.OK

    Shared Sub New()
        ' The runner works in the tests' folder; the ports are linked in the folder tests/run names.
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("BOARDS")
        Dim thread As New Thread(AddressOf [Loop])
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
    End Sub

    Private Shared Sub [Loop]()
        Dim dialogs As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler dialogs.Tick, AddressOf AnswerDialogs
        dialogs.Start()
        For Each body In work.GetConsumingEnumerable()
            body()
        Next
    End Sub

    Private Shared Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
            box.DialogResult = Reply
        Next
    End Sub

    ''' <summary>
    ''' Runs body on the form thread and rethrows what it throws.
    ''' </summary>
    Public Shared Sub Run(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Messages.Clear()
                         Reply = DialogResult.OK
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' The connection window, connected to the board stand-in on port (tests/run: COM3 answers as
    ''' B4, COM4 as B1, COM5 as B2, COM6 is a port with no board).
    ''' </summary>
    Public Shared Function Connect(port As String) As frm_X_NUCLEO_CONNECTION
        Dim connection = Disconnected()
        connection.cboComPortsList.Text = port
        connection.butConnectNucleoBoard.PerformClick()
        Return connection
    End Function

    Public Shared Function Disconnected() As frm_X_NUCLEO_CONNECTION
        Dim main = Program.Forms.Form1
        main.Show()
        main.XNUCLEOSHIELDSToolStripMenuItem.PerformClick()
        Dim connection = Program.Forms.frm_X_NUCLEO_CONNECTION
        If connection.butDisconnectNucleoBoard.Enabled Then connection.butDisconnectNucleoBoard.PerformClick()
        Return connection
    End Function
End Class
