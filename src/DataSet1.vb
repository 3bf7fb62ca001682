Friend Class DataSet1
    Inherits DataSet
End Class
