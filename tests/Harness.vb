Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread (VB's default form instances are per thread) and
''' answers what they show modally: each message box is recorded and closed with Reply, and a
''' form registered with WhenShown is handed to its handler.
''' </summary>
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public Reply As DialogResult = DialogResult.Yes
    Private ReadOnly handlers As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread

    Public Sub WhenShown(Of T As Form)(ByVal handler As Action(Of T))
        WhenShown(GetType(T), Sub(f) handler(DirectCast(f, T)))
    End Sub

    ''' <summary>As WhenShown(Of T), for a form type the tests can't name, such as a common dialog's own form.</summary>
    Public Sub WhenShown(ByVal type As Type, ByVal handler As Action(Of Form))
        handlers(type) = handler
    End Sub

    ''' <summary>Runs action on the UI thread and waits for it; its exception is thrown here.</summary>
    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             action()
                             For i As Integer = 1 To 5
                                 Application.DoEvents()
                             Next
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's default form instances (My.Forms), used on the UI thread.</summary>
    Public ReadOnly Property App As 客户管理.My.MyProject.MyForms
        Get
            Return 客户管理.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>True when a default form instance was never made or is closed (a closed dialog is only hidden).</summary>
    Public Function Gone(ByVal form As Form) As Boolean
        Return form Is Nothing OrElse form.IsDisposed OrElse Not form.Visible
    End Function

    ''' <summary>Lets the UI thread run until condition holds (checked there), or fails after seconds.</summary>
    Public Sub Until(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Dim met As Boolean = False
        Do Until met
            If Date.Now > deadline Then Throw New TimeoutException("the program did not get there in " & seconds & " s; it said: " & String.Join(" | ", Messages))
            Run(Sub() met = condition())
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Runs action on the UI thread and returns the message boxes it showed.</summary>
    Public Function Said(ByVal action As Action) As String
        Messages.Clear()
        Run(action)
        Return String.Join(vbLf, Messages)
    End Function

    Private Sub Pump()
        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watcher.Tick, AddressOf Answer
        watcher.Start()
        For Each job As Action In work.GetConsumingEnumerable()
            job()
        Next
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                f.DialogResult = Reply
                f.Close()
            ElseIf handlers.ContainsKey(f.GetType()) AndAlso f.Modal Then
                Dim handler As Action(Of Form) = handlers(f.GetType())
                handlers.Remove(f.GetType())
                ' Run after this tick: Mono fires no timer tick in a modal loop opened inside one, so a
                ' handler that shows a message box or another modal form would wait forever.
                f.BeginInvoke(handler, f)
            End If
        Next
    End Sub
End Module
