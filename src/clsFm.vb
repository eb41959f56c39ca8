' Shared helpers for Windows Forms code that show modal message boxes, choose a control flat style
' from the running OS version and test whether a text box has input; none of them keeps state, so
' they can be called in any order.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security
Imports System.Security.Cryptography
Imports System.security.Permissions
Imports Microsoft.Win32
Imports System.Management
Imports System.ServiceProcess
Imports ICSharpCode.SharpZipLib
Public Class clsFm
#Region "窗体MsgBox"

    Public Shared Sub MessageShowInfo(ByVal MessageText As String, ByVal MessageTitle As String)
        System.Windows.Forms.MessageBox.Show(MessageText, MessageTitle, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Shared Sub MessageShowWarning(ByVal MessageText As String, ByVal MessageTitle As String)
        System.Windows.Forms.MessageBox.Show(MessageText, MessageTitle, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Public Shared Sub MessageShowError(ByVal MessageText As String, ByVal MessageTitle As String)
        System.Windows.Forms.MessageBox.Show(MessageText, MessageTitle, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Blocks until the user answers and returns True only for Yes; any other dialog result gives
    ''' False.
    ''' </summary>
    Public Shared Function MessageShowQuestion(ByVal MessageText As String, ByVal MessageTitle As String) As Boolean
        MessageShowQuestion = False
        Select Case System.Windows.Forms.MessageBox.Show(MessageText, MessageTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case System.Windows.Forms.DialogResult.Yes
                MessageShowQuestion = True
            Case Else
                MessageShowQuestion = False
        End Select
    End Function

#End Region
    ''' <summary>
    ''' Defaults to Standard and switches to Popup only when
    ''' clsPs.CheckAboveOsVersion_SystemManagement returns True for the given major and minor
    ''' numbers.
    ''' </summary>
    Public Shared Function ChangeComboboxFlatStyle(ByVal MajorNumber As Integer, ByVal MinorNumber As Integer) As Windows.Forms.FlatStyle
        ChangeComboboxFlatStyle = Windows.Forms.FlatStyle.Standard
        If clsPs.CheckAboveOsVersion_SystemManagement(MajorNumber, MinorNumber) Then
            ChangeComboboxFlatStyle = Windows.Forms.FlatStyle.Popup
        End If
    End Function
    ''' <summary>
    ''' Returns False only when Text is exactly empty; text made of spaces alone still counts as
    ''' filled in.
    ''' </summary>
    Public Shared Function CheckEditTextBox(ByVal MyTextBox As System.Windows.Forms.TextBox) As Boolean
        CheckEditTextBox = True
        If MyTextBox.Text = "" Then
            CheckEditTextBox = False
        End If
    End Function
End Class
