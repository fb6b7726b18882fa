''' <summary>
''' Answers the modal dialogs that a test's own call opens, so that no test hangs: each message box
''' is closed and its caption kept; each other dialog gets the next step, or is closed when no step
''' is left. It only acts on the topmost form.
''' </summary>
Friend Class DialogDriver
    Implements IDisposable

    Private WithEvents tmrDriver As New Timer With {.Interval = 200}
    Private ReadOnly queStep As New Queue(Of Action(Of Form))
    Public ReadOnly lstCaption As New List(Of String)

    '---------------------------------------------------------------------------------
    '   手順の登録
    '---------------------------------------------------------------------------------
    Public Sub New(ParamArray actStep() As Action(Of Form))
        For Each actOne In actStep
            queStep.Enqueue(actOne)
        Next
        tmrDriver.Start()
    End Sub

    '---------------------------------------------------------------------------------
    '   ダイアログへの応答
    '---------------------------------------------------------------------------------
    Private Sub tmrDriver_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDriver.Tick
        If Application.OpenForms.Count = 0 Then Exit Sub
        Dim frmTop As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        If frmTop.Modal = False OrElse frmTop.Visible = False Then Exit Sub
        If frmTop.GetType().Name = "MessageBoxForm" Then
            lstCaption.Add(frmTop.Text)
            frmTop.Close()
        ElseIf queStep.Count > 0 Then
            ' Posted, so that a message box that the step opens gets the next tick.
            Dim actNext = queStep.Dequeue()
            frmTop.BeginInvoke(Sub() actNext(frmTop))
        Else
            frmTop.Close()
        End If
    End Sub

    '---------------------------------------------------------------------------------
    '   破棄
    '---------------------------------------------------------------------------------
    Public Sub Dispose() Implements IDisposable.Dispose
        tmrDriver.Dispose()
    End Sub
End Class
