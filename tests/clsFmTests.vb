Imports Set_upTool_2
Imports Xunit

Public Class clsFmTests
    ' Runs Show while a timer answers the box with this caption; True when it was found.
    Private Shared Function Answer(ByVal Caption As String, ByVal Result As DialogResult, ByVal Show As Action) As Boolean
        Dim Found As Boolean
        ' A Windows Forms timer ticks on the test thread's message loop, which the modal box keeps
        ' pumping while Show blocks.
        Using MyTimer As New Timer
            AddHandler MyTimer.Tick, Sub()
                For Each MyForm As Form In Application.OpenForms
                    If MyForm.Text = Caption Then
                        Found = True
                        ' Setting DialogResult on a shown modal form closes it, so Show returns
                        ' and the Using block disposes the timer.
                        MyForm.DialogResult = Result
                        Exit For
                    End If
                Next
            End Sub
            MyTimer.Start()
            Show()
        End Using
        ' False when Show returned without any open form carrying the caption.
        Return Found
    End Function

    <Fact>
    Public Sub MessageShowInfoWarningError_ShowBoxWithCaption()
        Assert.True(Answer("Info", DialogResult.OK, Sub() clsFm.MessageShowInfo("text", "Info")))
        Assert.True(Answer("Warning", DialogResult.OK, Sub() clsFm.MessageShowWarning("text", "Warning")))
        Assert.True(Answer("Error", DialogResult.OK, Sub() clsFm.MessageShowError("text", "Error")))
    End Sub

    <Fact>
    Public Sub MessageShowQuestion_TrueOnlyForYes()
        Dim Result As Boolean
        ' The lambda writes the captured Result, so it holds the answer only after Answer returns.
        Assert.True(Answer("Question", DialogResult.Yes, Sub() Result = clsFm.MessageShowQuestion("text", "Question")))
        Assert.True(Result)
        Assert.True(Answer("Question", DialogResult.No, Sub() Result = clsFm.MessageShowQuestion("text", "Question")))
        Assert.False(Result)
    End Sub

    <Fact>
    Public Sub ChangeComboboxFlatStyle_PopupAtOrAboveVersion()
        ' Any running version is at least 0.0 and none reaches 99.0, so the two calls cover both
        ' branches.
        Assert.Equal(FlatStyle.Popup, clsFm.ChangeComboboxFlatStyle(0, 0))
        Assert.Equal(FlatStyle.Standard, clsFm.ChangeComboboxFlatStyle(99, 0))
    End Sub

    <Fact>
    Public Sub CheckEditTextBox_FalseOnlyWhenEmpty()
        Assert.False(clsFm.CheckEditTextBox(New TextBox()))
        ' A lone space is not empty, so it passes.
        Assert.True(clsFm.CheckEditTextBox(New TextBox With {.Text = " "}))
    End Sub
End Class
