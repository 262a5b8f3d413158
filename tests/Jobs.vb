' One test a job of jobs.md, through the program's own windows as the program joins them, with
' the server replacement behind http_proxy.
<TestFixture, SingleThreaded>
Partial Public Class Jobs

    <Test, Order(1)>
    Public Sub J01_StartShowsTheLoginFormOnline()
        Dim w = Started()
        Assert.AreEqual(CInt(Globals.connStates.ONLINE), Globals.m_nConnState)
        Assert.IsTrue(w.Visible)
        Assert.IsTrue(w.pnlLoginRegister.Visible)
        Assert.IsFalse(w.pnlLoginError.Visible)
    End Sub
End Class
