' Rules the jobs rest on that need no server.
<TestFixture>
Public Class Rules

    <Test>
    Public Sub ValidEmailTakesPlainAddressesAndRefusesBrokenOnes()
        ' Accepted addresses have exactly one @, a non-empty local part and a dotted domain.
        ' Rejected ones have a missing or doubled @, an empty part, a space, or a dotless domain.
        Assert.IsTrue(Globals.validEmail("ana@mobiletv.example"))
        Assert.IsTrue(Globals.validEmail("info@blog.br"))
        Assert.IsFalse(Globals.validEmail("ana.mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@mobiletv..example"))
        Assert.IsFalse(Globals.validEmail("ana smith@mobiletv.example"))
        Assert.IsFalse(Globals.validEmail("ana@example"))
    End Sub

    <Test>
    Public Sub ValidDOBTakesRealPastDatesFrom1900()
        ' The date parts are strings. The range runs from 1 January 1900 up to the present year;
        ' non-existent days and non-numeric text are refused.
        Assert.IsTrue(Globals.validDOB("1980", "5", "17"))
        Assert.IsTrue(Globals.validDOB("1900", "1", "1"))
        Assert.IsFalse(Globals.validDOB("1899", "12", "31"))
        Assert.IsFalse(Globals.validDOB(CStr(Date.Now.Year + 1), "1", "1"))
        Assert.IsFalse(Globals.validDOB("1980", "2", "30"))
        Assert.IsFalse(Globals.validDOB("yyyy", "mm", "dd"))
    End Sub

    <Test>
    Public Sub PasswordsAreSentAsLowerCaseMd5()
        ' This is the lowercase hex digest the login and registration tests expect for "demo".
        Assert.AreEqual("fe01ce2a7fbac8fafaed7c982a04e229", Globals.getMd5Hash("demo"))
    End Sub

    <Test>
    Public Sub CopyChanMakesAFourteenFieldCopy()
        Dim source() As String = {"7", "Court Side", "http://streams.mobiletv.example/7"}
        ' The copy always has 14 slots. Slots past the source's length stay Nothing, and writing
        ' to the copy leaves the source untouched.
        Dim copy() As String = Globals.copyChan(source)
        Assert.AreEqual(14, copy.Length)
        Assert.AreEqual("Court Side", copy(1))
        Assert.IsNull(copy(3))
        copy(1) = "Changed"
        Assert.AreEqual("Court Side", source(1))
    End Sub

    <Test>
    Public Sub CheckOrientationTellsLandscapeSquareAndPortrait()
        Using f As New Form()
            f.Size = New Size(320, 240)
            ' The codes are 0 for wider than tall, 1 for square and 2 for taller than wide.
            Assert.AreEqual(0, Globals.checkOrientation(f))
            f.Size = New Size(240, 240)
            Assert.AreEqual(1, Globals.checkOrientation(f))
            f.Size = New Size(240, 320)
            Assert.AreEqual(2, Globals.checkOrientation(f))
        End Using
    End Sub
End Class
