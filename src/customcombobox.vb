''' <summary>
''' The combo box of the program's forms; clsmain.fillcombo, ddselectvalue and SetDataBindings work
''' on it.
''' </summary>
Public Class customcombobox
    Inherits ComboBox
End Class
