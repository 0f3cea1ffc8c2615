Imports UniversalFileImportUtility

Public Class StartTests
    ''' <summary>
    ''' Runs the program's own start with HerdMASTER's two file arguments; a timer reads what the
    ''' start made of them and closes the main window.
    ''' </summary>
    <Fact>
    Public Sub StartOpensMainFormWhoseLoadCreatesTheStores()
        Dim store As String = Path.Combine(AppDir, "Data", "Templates.xml")
        Dim mappings As String = Path.Combine(AppDir, "Data", "ColumnMappings.xml")
        File.Delete(store)
        File.Delete(mappings)

        Dim app As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("UniversalFileImportUtility.My.MyApplication"), True)
        Dim shown As Form = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   shown = Application.OpenForms(0)
                                   shown.Close()
                               End Sub
        timer.Start()
        app.Run(New String() {"out.dat", "in.csv"})

        Assert.IsType(Of frmMain)(shown)
        Assert.Equal("", File.ReadAllText(store))
        Assert.True(File.Exists(mappings))
        Assert.Equal("out.dat", SharedValue("OutputFileName"))
        Assert.Equal("in.csv", SharedValue("InputFileName"))
        Assert.True(SharedValue("CalledFromHerdMASTER"))
    End Sub
End Class
