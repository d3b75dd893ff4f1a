Imports System.Data.OleDb
Imports System.XML
Imports Microsoft.Win32
Imports System.Timers
Imports WelnoTro.RSS.Channel
Imports WelnoTro.Database.Item
Imports WelnoTro.Database.Item.Channel
Imports WelnoTro.RSS.Item

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form


End Class
