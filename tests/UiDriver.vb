Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests' one helper for what the program opens: while it lives, a timer closes every message
''' box and keeps its text, and hands the first other modal dialog to the test's answer.
''' </summary>
Public Class UiDriver
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_Timer As New Timer With {.Interval = 50}
    Private m_Answer As Action(Of Form)

    Public Sub New(Optional ByVal answer As Action(Of Form) = Nothing)
        m_Answer = answer
        AddHandler m_Timer.Tick, AddressOf Tick
        m_Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each openForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If openForm.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(openForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(openForm)))
                openForm.Close()
            ElseIf openForm.Modal AndAlso m_Answer IsNot Nothing Then
                Dim answer As Action(Of Form) = m_Answer
                m_Answer = Nothing
                answer(openForm)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
    End Sub
End Class
