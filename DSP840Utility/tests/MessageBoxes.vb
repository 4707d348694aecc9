Imports System.Threading

''' <summary>
''' Answers each message box the program opens while a test runs, as a user would: Yes where it
''' asks, else OK. The texts are kept for the test to check.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private m_Running As Boolean = True
    Private ReadOnly m_Thread As Thread

    Public Sub New()
        m_Thread = New Thread(AddressOf AnswerLoop)
        m_Thread.IsBackground = True
        m_Thread.Start()
    End Sub

    Private Sub AnswerLoop()
        Do While m_Running
            Thread.Sleep(100)
            For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                If box.GetType().Name <> "MessageBoxForm" OrElse Not box.Visible Then Continue For
                Dim buttons = box.Controls.OfType(Of Button).ToList()
                Dim answer = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes"), buttons.First(Function(b) b.Text.Replace("&", "") = "OK"))
                SyncLock Texts
                    Texts.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                End SyncLock
                box.Invoke(New Action(AddressOf answer.PerformClick))
            Next
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Running = False
        m_Thread.Join()
    End Sub
End Class
