' Stand-in for the system's text box controls NnsTextBox and WelvolorTextBox, which can't be had
' here: one text box under two names (a WelvolorTextBox is a NnsTextBox). WelvolorMode limits
' what can be typed, Enter moves to the next control when WelvolorNextFocus is on, WelvolorSelAll
' selects the text on entry, and on leaving a number is shown in WelvolorFormat.

Namespace NnsTextBox
    Public Class NnsTextBox
        Inherits TextBox

        Public Enum CHAR_MODE
            NUMERIC_ONLY
        End Enum

        Public Enum USE_MODE
            ''' <summary>Half-width digits.</summary>
            HANKAKU_SUUJI
            ''' <summary>A date of the western calendar: digits and '/'.</summary>
            SEIREKI_HIDUKE
            ''' <summary>Any text.</summary>
            FULL_ANKNS
            ''' <summary>Any text, typed through the IME.</summary>
            FULL_JISNR_IME
        End Enum

        Public Property WelvolorCharMode As CHAR_MODE
        Public Property WelvolorMode As USE_MODE = USE_MODE.FULL_ANKNS
        Public Property WelvolorDecimal As Integer
        Public Property WelvolorErrValue As Boolean
        Public Property WelvolorExitCheck As Boolean
        Public Property WelvolorFormat As String = ""
        Public Property WelvolorMaxValue As Decimal
        Public Property WelvolorMinValue As Decimal
        Public Property WelvolorMsg As String = ""
        Public Property WelvolorNextFocus As Boolean
        Public Property WelvolorOnlyChar As String = ""
        Public Property WelvolorSelAll As Boolean

        Public Property NnsMaxByte As Integer
        Public Property NnsDefault As String = ""
        ''' <summary>A minus sign may be typed into a number.</summary>
        Public Property Nnsﾏｲﾅｽ As Boolean

        Public Property WelvolorMaxByte As Integer
            Get
                Return NnsMaxByte
            End Get
            Set(ByVal value As Integer)
                NnsMaxByte = value
            End Set
        End Property

        Public Property WelvolorDefault As String
            Get
                Return NnsDefault
            End Get
            Set(ByVal value As String)
                NnsDefault = value
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso WelvolorNextFocus Then
                e.SuppressKeyPress = True
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim c As Char = e.KeyChar
            If Not Char.IsControl(c) Then
                Select Case WelvolorMode
                    Case USE_MODE.HANKAKU_SUUJI
                        e.Handled = Not ((c >= "0"c AndAlso c <= "9"c) OrElse (c = "-"c AndAlso Nnsﾏｲﾅｽ))
                    Case USE_MODE.SEIREKI_HIDUKE
                        e.Handled = Not ((c >= "0"c AndAlso c <= "9"c) OrElse c = "/"c)
                End Select
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If WelvolorSelAll Then SelectAll()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim decValue As Decimal
            If WelvolorFormat <> "" AndAlso Decimal.TryParse(Text, Globalization.NumberStyles.Number, Nothing, decValue) Then
                Text = decValue.ToString(WelvolorFormat)
            End If
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace WelvolorTextBox
    Public Class WelvolorTextBox
        Inherits NnsTextBox.NnsTextBox
    End Class
End Namespace
