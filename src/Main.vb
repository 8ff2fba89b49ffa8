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
    ''' The three Integer fields are declared in one statement and start at zero until code assigns
    ''' them.
    ''' </summary>
    Private iAT, batStaClicks, defPage As Integer
    ''' <summary>
    ''' A class-level Dim makes these fields Private, the same as the explicit Private line above.
    ''' </summary>
    Dim t As Thread
    ''' <summary>
    ''' An array declared without a size is Nothing until assigned, so indexing it before then
    ''' throws.
    ''' </summary>
    Dim parts() As String
    Dim batteryParts() As String
    Dim battPer As String
    Dim resu As String
    Dim apkPath As String
    Dim serio As String

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim inThisSelectedIndex As Boolean
    Dim time, sec, min, hor As Integer
    Dim tempBat As Integer

    Dim formWidth As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
