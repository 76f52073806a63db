Imports System.Drawing
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.NetworkInformation
Imports System.IO.Ports
Imports System.Timers
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel.ByteConverter

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Controls"


#End Region

End Class
