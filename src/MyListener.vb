''' <summary>
''' Subclasses the given control's window so that every WM_HSCROLL (276) or WM_VSCROLL (277) message
''' raises MyScroll with the control as sender, after which normal message processing still runs.
''' </summary>
Public Class MyListener
    Inherits NativeWindow
    Private ctrl As Control

    Private Const WM_MOUSEACTIVATE As Integer = &H21
    Private Const WM_MOUSEMOVE As Integer = &H200


    Public Event MyScroll(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New(ByVal ctrl As Control)
        Me.ctrl = ctrl
        AssignHandle(ctrl.Handle)
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = 276 Or m.Msg = 277 Then
            RaiseEvent MyScroll(ctrl, New EventArgs)
        End If
        MyBase.WndProc(m)
    End Sub
End Class
