Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "  ~~ Declarations ~~  "

#Region "  === TeamSpeak ===  "
#End Region

#Region "  === Ventrilo ===  "
#End Region

#Region "  === Favorites ===  "
#End Region

#Region "  === Launch Options ===  "
#End Region

#End Region

End Class
