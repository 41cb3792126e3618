' Holds the form's serial-port and XModem fields with its version and device text, and handles
' building and disposing the designer components.
Imports System.IO.Ports
Imports ObvaVex.XModem1
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents port As SerialPort

    Private WithEvents x_modem As New XModem(port)

    Private fileSize As Integer = 0
    Private TransmittedSize As Integer = 0


    Private FwVerForPELCO_D As Integer = 137

    Dim FwVer As String = "Configuration Tool (Ver 1.0.2.3)         2018/1/10"

    Dim SupportPlatfm As String = "  for Windows 7"

    Dim SupportDevList As String = "  CM48/CM80 Series"

    ''' <summary>
    ''' In Visual Basic, 20 is the upper index, so this buffer holds 21 bytes.
    ''' </summary>
    Public ReplyMsg(20) As Byte

    Dim CommTXRX_En As Integer = 0

    ''' <summary>
    ''' Eight entries, each half the one before, from 128 down to 1.
    ''' </summary>
    Dim DelayTimebyBaudRate() As Integer = {128, 64, 32, 16, 8, 4, 2, 1}

    '為 Windows Form 設計工具的必要項

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
