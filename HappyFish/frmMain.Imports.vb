Imports HFInterfaces
Imports HappyFishDataSourceSE

Imports WeifenLuo.WinFormsUI.Docking

Imports SearchWidget

Imports Microsoft.Win32
Imports System.Web.Services.Protocols

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
