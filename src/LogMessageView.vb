' Shows timestamped log lines in a list box that fills the control. appendLog may be called from
' any thread. Off the UI thread it queues the remove, add and select steps with BeginInvoke, which
' run on the UI thread in the order queued, so the selection lands on the line just added.
Option Strict On

Imports System.Text


Public Class LogMessageView

    ''' <summary>
    ''' Typed delegates that let the private list box helpers be queued through BeginInvoke.
    ''' </summary>
    Public Delegate Sub SetListSelectedIndexCallback(ByVal index As Integer)
    Public Delegate Sub SetListBoxItemsRemoveAtCallback(ByVal index As Integer)
    Public Delegate Sub SetListBoxItemsAddCallback(ByVal item As String)


    Private Sub SetListBoxItemsRemoveAt(ByVal index As Integer)
        ListBox_log.Items.RemoveAt(index)
    End Sub
    Private Sub SetListBoxItemsAdd(ByVal item As String)
        ListBox_log.Items.Add(item)
    End Sub
    Private Sub SetListSelectedIndex(ByVal index As Integer)
        ListBox_log.SelectedIndex = index
    End Sub

    Sub New()

        ' デザイナーで、この呼び出しが必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で、初期化を追加します。

    End Sub

    Private Sub LogMessageView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.ListBox_log.Left = 0
        Me.ListBox_log.Top = 0
        Me.ListBox_log.Width = Me.Width
        Me.ListBox_log.Height = Me.Height
    End Sub

    Dim m_buff As New StringBuilder
    ''' <summary>
    ''' Each line is the current culture's short date and long time, then " :: " and msg; msg is
    ''' only read, never changed.
    ''' </summary>
    Public Sub appendLog(ByRef msg As String)
        Dim tNow As DateTime = DateTime.Now()

        m_buff.Length = 0
        m_buff.Append(tNow.ToShortDateString()).Append(" ")
        m_buff.Append(tNow.ToLongTimeString).Append(" :: ")
        m_buff.Append(msg)

        ' Once the list holds Int32.MaxValue entries, the oldest entry (index 0) is dropped before
        ' the new line is added.
        If (ListBox_log.Items.Count = Int32.MaxValue) Then
            If (Me.InvokeRequired) Then
                Dim d As New SetListBoxItemsRemoveAtCallback(AddressOf SetListBoxItemsRemoveAt)
                Me.BeginInvoke(d, New Object() {0})
            Else
                SetListBoxItemsRemoveAt(0)
            End If
        End If

        If (Me.InvokeRequired) Then
            Dim d_add As New SetListBoxItemsAddCallback(AddressOf SetListBoxItemsAdd)
            ' The text is copied out of m_buff with ToString before queuing, so the next call that
            ' reuses m_buff does not alter a line already queued.
            Me.BeginInvoke(d_add, New Object() {m_buff.ToString})
        Else
            SetListBoxItemsAdd(m_buff.ToString)
        End If

        If (Me.InvokeRequired) Then
            ' The index is read when the queued step runs, after the queued add.
            Dim d_sel As New MethodInvoker(Sub() SetListSelectedIndex(ListBox_log.Items.Count - 1))
            Me.BeginInvoke(d_sel)
        Else
            SetListSelectedIndex(ListBox_log.Items.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' clear, at and count use the list box directly, so they must be called on the UI thread.
    ''' </summary>
    Public Sub clear()
        ListBox_log.Items.Clear()
    End Sub
    Public Function at(ByVal index As Integer) As String
        Return CType(ListBox_log.Items(index), String)
    End Function
    Public Function count() As Integer
        Return ListBox_log.Items.Count
    End Function
End Class
