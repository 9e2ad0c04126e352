Imports ID3
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Timers
Imports System.Web

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "MENU ITEMS"
#End Region

End Class
