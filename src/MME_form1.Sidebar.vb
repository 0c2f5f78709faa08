Partial Public Class MME_form1
    Inherits System.Windows.Forms.Form

#Region "Sidebar Designer"
#End Region

End Class
