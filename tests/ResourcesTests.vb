''' <summary>
''' Checks that the three Kanit resources, passed as byte arrays to Assembly.Load, yield assemblies
''' named like the resources but with hyphens for underscores.
''' </summary>
Public Class ResourcesTests

    <Fact>
    Public Sub KanitResourcesLoadAsTheAssembliesOfTheirNames()
        Assert.Equal("Kanit-SemiBold", Reflection.Assembly.Load(My.Resources.Resources.Kanit_SemiBold).GetName().Name)
        Assert.Equal("Kanit-Regular", Reflection.Assembly.Load(My.Resources.Resources.Kanit_Regular).GetName().Name)
        Assert.Equal("Kanit-Light", Reflection.Assembly.Load(My.Resources.Resources.Kanit_Light).GetName().Name)
    End Sub
End Class
