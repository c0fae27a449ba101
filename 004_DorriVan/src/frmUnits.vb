Imports System.Reflection

''' <summary>
''' The units chooser shown on the first licensed launch (StatusChanged). It sets the unit system
''' as the settings screen does (iUnits, RoundUnits, dUnits and the guide sheet margins), saves the
''' settings and goes on to the home screen.
''' </summary>
Public Class frmUnits

    Private Sub frmUnits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            If udtGlobal.iUnits = 1 Then
                optUnits1.Checked = True
            Else
                optUnits0.Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            If optUnits1.Checked Then
                'Centimeters
                udtGlobal.iUnits = 1
                udtGlobal.RoundUnits = 1
                udtGlobal.dUnits = 2.54
                udtGuideText.marginLeft = 13
                udtGuideText.marginRight = 13
                udtGuideText.marginTop = 13
                udtGuideText.marginBottom = 19
                CustomBox("This program uses inches to calculate and draft patterns.  " & vbCrLf & vbCrLf &
                          "Use of centimeters is for display purposes only." & vbCrLf & vbCrLf &
                          "There will be some rounding  and measuring differences when using centimeters.", MsgBoxOk)
            Else
                'Inches - set rounding to fractions
                udtGlobal.iUnits = 0
                udtGlobal.RoundUnits = 3
                udtGlobal.dUnits = 1
                udtGuideText.marginLeft = 0.75
                udtGuideText.marginRight = 0.75
                udtGuideText.marginTop = 0.75
                udtGuideText.marginBottom = 0.75
            End If

            UpdateSettings()

            Me.Dispose()
            gsFormFlag = "frmWelcome"
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
