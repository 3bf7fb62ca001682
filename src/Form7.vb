''' <summary>
''' Keeps a single 使用说明 window: DefInstance builds a new one only when none exists or the last was
''' disposed.
''' </summary>
Friend Class Form7
    Inherits System.Windows.Forms.Form
    Private Shared m_Instance As Form7

    Shared ReadOnly Property DefInstance() As Form7
        Get
            If m_Instance Is Nothing OrElse m_Instance.IsDisposed Then m_Instance = New Form7 With {.Text = "使用说明"}
            Return m_Instance
        End Get
    End Property
End Class
