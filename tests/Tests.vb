Module Tests
    Dim passed, failed As Integer

    Sub Check(name As String, ok As Boolean)
        If ok Then passed += 1 Else failed += 1 : Console.WriteLine("FAIL " & name)
    End Sub

    <STAThread> Sub Main()
        Dim f As New Form1
        f.Show()
        f.MenuItem18.PerformClick()
        Dim about = Form5.DefInstance
        f.MenuItem18.PerformClick()
        Check("关于 shows one Form5", about.Visible AndAlso Application.OpenForms.OfType(Of Form5).Count = 1)
        about.Close()
        f.MenuItem18.PerformClick()
        Check("关于 shows a new Form5 after close", Form5.DefInstance IsNot about AndAlso Form5.DefInstance.Visible)
        f.MenuItem16.PerformClick()
        Check("使用说明 shows Form7", Form7.DefInstance.Visible)

        IO.File.Delete("browser.log")
        f.MenuItem19.PerformClick()
        Dim until = Now.AddSeconds(10)
        Do Until Now > until OrElse IO.File.Exists("browser.log") AndAlso IO.File.ReadAllText("browser.log").Contains("school-homepage.example")
            Threading.Thread.Sleep(100)
        Loop
        Check("学校主页 reaches the browser", Now <= until)

        Console.WriteLine($"{passed} passed, {failed} failed")
        If failed > 0 Then Environment.Exit(1)
    End Sub
End Module
