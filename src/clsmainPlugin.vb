Imports System.IO
Imports System.Reflection

Partial Public Class clsmain

    ''' <summary>
    ''' A plugin is a DLL in the "plugins" folder beside the program with a public class whose
    ''' constructor takes the calling form (Nothing when there is none), so it can add to that form.
    ''' The first such class found is created and returned; its methods are called late-bound after a
    ''' hasmethod check. Without plugins the result is Nothing.
    ''' </summary>
    Public Shared Function loadplugins(owner As Form) As Object
        Dim cartella As String = Path.Combine(Application.StartupPath, "plugins")
        If Not Directory.Exists(cartella) Then Return Nothing

        For Each dll As String In Directory.GetFiles(cartella, "*.dll")
            For Each t As Type In Assembly.LoadFrom(dll).GetExportedTypes()
                Dim costruttore As ConstructorInfo = t.GetConstructor(New Type() {GetType(Form)})
                If t.IsClass AndAlso Not t.IsAbstract AndAlso Not IsNothing(costruttore) Then
                    Return costruttore.Invoke(New Object() {owner})
                End If
            Next
        Next
        Return Nothing
    End Function
End Class
