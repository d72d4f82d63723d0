Imports DevExpress.XtraEditors.Repository

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
