' Rules the start rests on that need no server.
<TestFixture>
Public Class Rules

    <Test>
    Public Sub ValidEmailTakesPlainAddressesAndRefusesBrokenOnes()
        Assert.IsTrue(Globals.validEmail("ana@mobiletv.example"))
        Assert.IsTrue(Globals.validEmail("info@blog.br"))
        Assert.IsFalse(Globals.validEmail("ana.mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@mobiletv..example"))
        Assert.IsFalse(Globals.validEmail("ana smith@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@example"))
    End Sub
End Class
