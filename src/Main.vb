Imports System.Threading
Imports MaterialSkin

Imports System.Drawing.Text

Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports Microsoft.VisualBasic.Devices
Imports System.Net.Sockets

Imports System.Security.Permissions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' In VB.NET one As clause types every name in the list, so iAT, n and defPage are all Integer
    ''' and start at 0.
    ''' </summary>
    Private iAT, n, defPage As Integer
    ''' <summary>
    ''' There is only one Thread field. Assigning a new thread to t drops the only reference to an
    ''' earlier one, and that earlier thread keeps running.
    ''' </summary>
    Dim t As Thread
    ''' <summary>
    ''' Array fields start as Nothing, so indexing cpu or Arr before they are assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim cpu() As String
    Dim Arr() As String
    ''' <summary>
    ''' String fields start as Nothing. VB's = operator treats Nothing as equal to "", but calling a
    ''' String method on one of these before it is assigned throws.
    ''' </summary>
    Dim battPer As String
    Dim resu As String
    Dim apkPath As String
    Dim serio As String

    ''' <summary>
    ''' A class-level Dim is Private, and this flag starts False.
    ''' </summary>
    Dim inThisSelectedIndex As Boolean
    ''' <summary>
    ''' The single As clause makes all four of these Integer, and each starts at 0.
    ''' </summary>
    Dim time, sec, min, hor As Integer
    Dim tempBat As Integer

    Dim xpkjWidth As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
