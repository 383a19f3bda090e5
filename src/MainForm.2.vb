Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

End Class
