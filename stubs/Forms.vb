' Stand-in for the framework's Windows Forms classes, which can't be had here: plain Windows Forms
' controls that hold what Form1.Designer.vb sets on them.
Namespace UI.Windows.Forms

    Public Class StandardForm
        Inherits Global.System.Windows.Forms.Form
    End Class

    Public Class Button
        Inherits Global.System.Windows.Forms.Button
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
    End Class

    Public Class ListView
        Inherits Global.System.Windows.Forms.ListView
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
    End Class

    Public Class Label
        Inherits Global.System.Windows.Forms.Label
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

End Namespace
