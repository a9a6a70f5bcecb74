Partial Public Class ICAT
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

End Class
