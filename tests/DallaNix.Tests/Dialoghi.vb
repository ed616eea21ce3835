Imports System.Reflection

''' <summary>
''' Answers the message boxes that the program's code shows while a test runs (they are modal and
''' would wait for a user), and records their texts. Other modal forms can be handled by giving
''' a handler for them.
''' </summary>
Public Class Dialoghi
    Implements IDisposable

    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly _timer As New Timer With {.Interval = 100}
    Private ReadOnly _risposta As DialogResult
    Private ReadOnly _gestori As New Dictionary(Of Type, Action(Of Form))

    ''' <param name="risposta">The button pressed on every message box (Yes, OK, No ...).</param>
    Public Sub New(Optional risposta As DialogResult = DialogResult.OK)
        _risposta = risposta
        AddHandler _timer.Tick, AddressOf Controlla
        _timer.Start()
    End Sub

    ''' <summary>What to do with a modal form of type T when it shows up (then it must close it).</summary>
    Public Sub Gestisci(Of T As Form)(azione As Action(Of T))
        _gestori(GetType(T)) = Sub(f) azione(CType(f, T))
    End Sub

    Private Sub Controlla(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = _risposta
            ElseIf _gestori.ContainsKey(f.GetType()) Then
                Dim azione = _gestori(f.GetType())
                _gestori.Remove(f.GetType())
                azione(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
    End Sub
End Class
