Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs each test's UI steps on one thread, as the program runs its forms, and answers the
' modal dialogs that the steps open.
Public Module Ui

    ''' <summary>
    ''' This is the queue of steps handed to the single UI thread. Each step runs to completion
    ''' before the next is taken, in the order added.
    ''' </summary>
    Private ReadOnly Work As New BlockingCollection(Of Action)
    ''' <summary>
    ''' The thread is started once, when the module is first used, and kept for the whole run, so
    ''' every form lives on this one thread.
    ''' </summary>
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each Item As Action In Work.GetConsumingEnumerable()
                                    Item()
                                Next
                            End Sub)
        ' A background thread does not keep the test process alive after the tests finish.
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(body As Action)
        ' The step's exception is kept and rethrown on the test's thread with its original stack,
        ' so the test fails there instead of ending the UI thread.
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         ' Closing a window can open another, as the program does. Mono does
                         ' not close a disabled form.
                         For Round As Integer = 1 To 5
                             ' There are up to five rounds, each over a copy of the open forms,
                             ' since closing a form changes the collection.
                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                 f.Enabled = True
                                 f.Close()
                                 f.Dispose()
                             Next
                         Next
                         ' This is set in Finally, so the waiting test is released even when the
                         ' step failed.
                         Done.Set()
                     End Try
                 End Sub)
        If Not Done.Wait(60000) Then Throw New TimeoutException("UI step did not finish")
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ' Each modal dialog that opens while the returned watch runs is given to handler, then
    ' closed. Message boxes are recorded in Messages by their text and answered Yes.
    Public Function Answer(Optional handler As Action(Of Form) = Nothing) As DialogWatch
        Return New DialogWatch(handler)
    End Function

    Public Class DialogWatch
        Implements IDisposable

        Public ReadOnly Messages As New List(Of String)
        Public ReadOnly Dialogs As New List(Of String)
        ''' <summary>
        ''' Forms already visible when the watch starts are never answered, and each dialog is
        ''' handled once.
        ''' </summary>
        Private ReadOnly Known As New HashSet(Of Form)
        ''' <summary>
        ''' Its ticks run on the UI thread, so they fire only while a modal dialog's loop or other
        ''' code pumps messages.
        ''' </summary>
        Private WithEvents Poll As New System.Windows.Forms.Timer With {.Interval = 50}
        Private ReadOnly AnswerDialog As Action(Of Form)

        Public Sub New(handler As Action(Of Form))
            AnswerDialog = handler
            For Each f As Form In Application.OpenForms
                If f.Visible Then Known.Add(f)
            Next
            Poll.Start()
        End Sub

        Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Known.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                Known.Add(f)
                ' Message boxes are recognised by their type name, and their text is read through
                ' a private field by reflection. Setting DialogResult closes the modal box.
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = DialogResult.Yes
                Else
                    Dialogs.Add(f.GetType().Name)
                    If AnswerDialog IsNot Nothing Then AnswerDialog(f)
                    If f.Visible Then f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Poll.Stop()
            Poll.Dispose()
        End Sub
    End Class
End Module
