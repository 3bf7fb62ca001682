''' <summary>
''' Clicks Form1's menu items and button with PerformClick, counts the checks and exits with code 1
''' if any fails. The 关于 window must stay single while it is open and come back as a new instance
''' after closing. The homepage check waits up to ten seconds for browser.log to contain the
''' address. The data checks start by deleting 外语学校.mdb and run in order, each relying on rows left
''' by the one before, and Loaded reopens a fresh, filled Form1 after each save. During export and
''' import, a 300 ms timer presses the AcceptButton, if set, of the last form in
''' Application.OpenForms, and importing the one stored row leaves two.
''' </summary>
Module Tests
    Dim passed, failed As Integer

    Sub Check(name As String, ok As Boolean)
        If ok Then passed += 1 Else failed += 1 : Console.WriteLine("FAIL " & name)
    End Sub

    Function Loaded() As Form1
        Loaded = New Form1
        Loaded.Show()
        Loaded.MenuItem7.PerformClick()
    End Function

    <STAThread> Sub Main()
        Dim f As New Form1
        f.Show()
        f.MenuItem18.PerformClick()
        Dim about = Form5.DefInstance
        f.MenuItem18.PerformClick()
        Check("关于 once", about.Visible AndAlso Application.OpenForms.OfType(Of Form5).Count = 1)
        about.Close()
        f.MenuItem18.PerformClick()
        Check("关于 after close", Form5.DefInstance IsNot about AndAlso Form5.DefInstance.Visible)
        f.MenuItem16.PerformClick()
        Check("使用说明", Form7.DefInstance.Visible)

        IO.File.Delete("browser.log")
        f.MenuItem19.PerformClick()
        Dim until = Now.AddSeconds(10)
        Do Until Now > until OrElse IO.File.Exists("browser.log") AndAlso IO.File.ReadAllText("browser.log").Contains("school-homepage.example")
            Threading.Thread.Sleep(100)
        Loop
        Check("学校主页", Now <= until)

        IO.File.Delete("外语学校.mdb")
        f.MenuItem7.PerformClick()
        f.MenuItem10.PerformClick()
        Check("empty 载入, 删除", f.BindingContext(f.DataSet11, "学员").Count = 0)
        For Each name In {"张三", "李四"}
            f.MenuItem9.PerformClick()
            f.TextBox17.Text = name
        Next
        f.Button1.PerformClick()
        f = Loaded()
        f.MenuItem17.PerformClick()
        Dim last = f.TextBox17.Text
        f.MenuItem13.PerformClick()
        Check("添加, 保存, 最后一条, 第一条", f.BindingContext(f.DataSet11, "学员").Count = 2 AndAlso last = "李四" AndAlso f.TextBox17.Text = "张三")
        f.TextBox17.Text = "王五"
        f.MenuItem15.PerformClick()
        f.MenuItem10.PerformClick()
        f.MenuItem8.PerformClick()
        f = Loaded()
        Check("rename, 删除", f.BindingContext(f.DataSet11, "学员").Count = 1 AndAlso f.TextBox17.Text = "王五")
        f.TextBox17.Text = "赵六"
        f.MenuItem11.PerformClick()
        Check("取消修改", f.TextBox17.Text = "王五")

        Dim file = IO.Path.GetFullPath("students.xml")
        IO.File.Delete(file)
        Dim accept As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler accept.Tick, Sub() Application.OpenForms(Application.OpenForms.Count - 1).AcceptButton?.PerformClick()
        f.SaveFileDialog1.FileName = file
        f.MenuItem22.PerformClick()
        f.OpenFileDialog1.FileName = file
        f.MenuItem26.PerformClick()
        f.MenuItem8.PerformClick()
        f = Loaded()
        Check("导出, 导入", f.BindingContext(f.DataSet11, "学员").Count = 2)

        Console.WriteLine($"{passed} passed, {failed} failed")
        If failed > 0 Then Environment.Exit(1)
    End Sub
End Module
