''' <summary>
''' Runs the application's real entry point, which stays in its message loop while the form is open.
''' A timer fires inside that loop after 200 ms, reads the first open form's path box and the
''' enabled state and colour of the three step buttons, and then closes the form so Main returns.
''' The form starts at C:\iPawnService with only the blue check step enabled.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheFormAsLoadLeavesIt()
        Dim path As String = Nothing, colours As New List(Of Integer), enabled As New List(Of Boolean)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim form As frmipawnservice = CType(Application.OpenForms(0), frmipawnservice)
                                   path = form.txtPath.Text
                                   For Each stepButton As Button In {form.bttnCheckVersion, form.bttnDownload, form.bttnUpdate}
                                       enabled.Add(stepButton.Enabled)
                                       colours.Add(stepButton.BackColor.ToArgb())
                                   Next
                                   form.Close()
                               End Sub
        timer.Start()
        Global.AutoUpdate.My.MyApplication.Main(New String() {})

        Assert.Equal("C:\iPawnService", path)
        Assert.Equal({True, False, False}, enabled)
        Assert.Equal({Color.FromArgb(0, 90, 180).ToArgb(), Color.Silver.ToArgb(), Color.Silver.ToArgb()}, colours)
    End Sub

End Class
