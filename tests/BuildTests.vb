Imports Xunit

Public Class BuildTests
    <Fact>
    Public Sub Program_assembly_loads()
        Assert.NotNull(GetType(QC3x.Subs))
    End Sub
End Class
