' Stand-in for the system's function-key bar control cntFkeyPanel86, which can't be had here:
' keys F1 to F12 as buttons with their captions and colours, enabled by their flags, a message
' line and a progress bar. A click on an enabled key, or cntFkey_Down_Chk for an enabled key,
' raises cntFkey_Down; a disabled key raises nothing. Slots 13 to 24 keep their flags unshown.

Namespace cntFkeyPanel86
    Public Class cntFkeyPanel86
        Inherits UserControl

        Public Event cntFkey_Down(ByVal e As Integer)

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        ''' <summary>(0) the maximum of the progress bar, (1) its value.</summary>
        Public mcntFPintPbar(1) As Integer

        Private ReadOnly mbtnKey(12) As Button
        Private ReadOnly mlblMsg As New Label With {.Location = New Point(4, 4), .Size = New Size(560, 20)}
        Private ReadOnly mpgbBar As New ProgressBar With {.Location = New Point(568, 4), .Size = New Size(224, 18)}

        Public Sub New()
            For i As Integer = 1 To 12
                Dim intKey As Integer = i
                ' Four groups of three keys, as on the keyboard.
                mbtnKey(i) = New Button With {.TabStop = False, .Enabled = False,
                    .Location = New Point(4 + (i - 1) * 62 + ((i - 1) \ 4) * 12, 28), .Size = New Size(60, 60)}
                AddHandler mbtnKey(i).Click, Sub() cntFkey_Down_Chk(intKey)
                Controls.Add(mbtnKey(i))
            Next
            Controls.Add(mlblMsg)
            Controls.Add(mpgbBar)
        End Sub

        Public Sub mcntFP_Init()
            Array.Clear(mcntFPintF_FUNC, 0, mcntFPintF_FUNC.Length)
            Array.Clear(mcntFPstrL_NAME, 0, mcntFPstrL_NAME.Length)
            Array.Clear(mcntFPstrB_NAME, 0, mcntFPstrB_NAME.Length)
            Array.Clear(mcntFPcolBColor, 0, mcntFPcolBColor.Length)
            Array.Clear(mcntFPcolFColor, 0, mcntFPcolFColor.Length)
        End Sub

        ''' <summary>1 shows the keys, 5 the message mcntFPstrMsg, 6 the progress mcntFPintPbar.</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1
                    For i As Integer = 1 To 12
                        With mbtnKey(i)
                            .Text = mcntFPstrL_NAME(i) & vbCrLf & mcntFPstrB_NAME(i)
                            .Enabled = mcntFPintF_FUNC(i)
                            .BackColor = mcntFPcolBColor(i)
                            .ForeColor = mcntFPcolFColor(i)
                        End With
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                Case 6
                    mpgbBar.Maximum = mcntFPintPbar(0)
                    mpgbBar.Value = mcntFPintPbar(1)
            End Select
        End Sub

        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub
    End Class
End Namespace
