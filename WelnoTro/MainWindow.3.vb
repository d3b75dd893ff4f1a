Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    #Region "Form Variables"

    ''' <summary>
    ''' Unlike the other items this one is Private, so only code inside MainWindow can reach it or
    ''' name it in a Handles clause. Other classes in the assembly cannot.
    ''' </summary>
    Private WithEvents Menu_File_Update As NETXP.Controls.Bars.CommandBarButtonItem

    #End Region

End Class
