''' <summary>
''' Defines the 学员 table with an Integer 学号 and a String 姓名 column.
''' </summary>
Friend Class DataSet1
    Inherits DataSet

    Public Sub New()
        Tables.Add("学员").Columns.Add("学号", GetType(Integer))
        Tables("学员").Columns.Add("姓名")
    End Sub
End Class
