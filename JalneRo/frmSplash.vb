''' <summary>
''' Shows a splash form with no control box and appends the executing assembly's version to the
''' lblVer label's existing text. KillSplash closes and disposes the form.
''' </summary>
Public Class frmSplash

    Public Sub KillSplash()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ControlBox = False

        Dim Ass As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim vers As Version = Ass.GetName().Version
        If vers.Revision = 0 And vers.Build = 0 Then
            lblVer.Text = lblVer.Text & " " & vers.Major.ToString & "." & vers.Minor.ToString
        Else
            lblVer.Text = lblVer.Text & " " & vers.ToString
        End If

    End Sub
    Private Sub Splash_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
End Class
