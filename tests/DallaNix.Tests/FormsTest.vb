''' <summary>The program's forms are built with their embedded resources, as the program opens them.</summary>
Public Class FormsTest

    <Fact>
    Public Sub ReadOnlyPathFormLoadsItsResources()
        Using f As New DallaNix.frmReadOnlyPath()
            Assert.NotNull(f.Icon)
        End Using
    End Sub
End Class
