''' <summary>
''' Runs the clk.dll lock check on CoLockTest.clk in the executable's folder when the test button is
''' clicked, then reports success or shows the error code and ends the whole application.
''' </summary>
Public Class ColockTest

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Dim result As Integer
        Dim CLKfilename As String

        CLKfilename = Application.StartupPath & "\" & "CoLockTest.clk"
        result = cCheckLock("CoLockTest", CLKfilename, "87654321", 2, 1)

        ' Every return code other than Successful counts as failure, including a user cancel, and
        ' only the raw number is shown.
        If result <> Successful Then
            MsgBox("Registration failed! Error: " & result)
            End
        Else
            MsgBox("Program is registered.")
        End If

    End Sub

End Class
