' Adds to the form a three-valued enum and a delegate type taking the form and a Boolean.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public Enum dialogArchivi As Integer
        auto = 0
        si = 1
        no = 2
    End Enum

    Public Delegate Sub dlggetmessage(_me As frmMain, force As Boolean)
End Class
