''' <summary>
''' Keeps a single 关于 window: DefInstance builds a new one only when none exists or the last was
''' disposed.
''' </summary>
Friend Class Form5
    Inherits System.Windows.Forms.Form
    Private Shared m_Instance As Form5

    Shared ReadOnly Property DefInstance() As Form5
        Get
            If m_Instance Is Nothing OrElse m_Instance.IsDisposed Then m_Instance = New Form5 With {.Text = "关于"}
            Return m_Instance
        End Get
    End Property
End Class
