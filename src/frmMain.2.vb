Imports System.Threading
Imports System.Data.Odbc
Imports ITManager.UserRegistry_Checker
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


End Class
