' Converts a numeric amount into uppercase Chinese financial numerals for yuan, jiao and fen.
' getymb formats the absolute value to two decimals and peels integer digits off the right into
' three four-digit groups: units, 万 and 亿. Each group is built by prepending text for each digit
' and its place, and ntoc supplies the character for each digit. Then 角 and 分, the sign and 整 are
' added. Every intermediate value lives in an instance field that getymb overwrites on each call,
' so an instance only holds the state of its latest call.
Option Explicit
Public Class ymb
    ''' <summary>
    ''' Signed input, kept so the sign can be restored after the digits are built from the absolute
    ''' value.
    ''' </summary>
    Dim fff As Double
    Private nn As Double
    ''' <summary>
    ''' kk, ww and ee hold the text for the units, 万 and 亿 groups; each is built right to left by
    ''' prepending.
    ''' </summary>
    Private kk As String
    Private strnn As String
    Private atn As Integer
    Private st1 As String
    Private st2 As String
    Private ii As String
    Private yy As String
    Private rr As String
    Private ww As String = ""
    Private ee As String = ""
    Private xx As String = ""
    Private st3 As String
    Private st4 As String
    Private ll As String
    Private jg As String

    Public Function getymb(ByVal mynn As Double) As String
        fff = mynn
        ' These are cleared because their blocks do not run for short amounts, yet the final
        ' concatenation always reads them.
        ww = ""
        ee = ""

        nn = System.Math.Abs(mynn)
        If nn = 0 Then
            kk = ""
        End If
        ' The 0 before the point guarantees at least one integer digit, so st1 is never empty at
        ' the first block. The invariant culture guarantees the "." that InStr looks for, and the
        ' format rounds to two decimals.
        strnn = nn.ToString("###################0.00", System.Globalization.CultureInfo.InvariantCulture)
        atn = InStr(strnn, ".", CompareMethod.Text)
        st1 = Microsoft.VisualBasic.Left(strnn, atn - 1).Trim '整数部分
        ' Each block takes the rightmost digit left in st1 and then shortens st1. A group's lowest
        ' digit gets no place name, and gets no 零 when it is zero.
        If st1 <> String.Empty Then        '元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                yy = ""
            Else : yy = ntoc(ii)
            End If
            kk = yy
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '拾元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                ' A zero adds 零 only when text already lies to its right in the group and that
                ' text does not start with 零. Runs of zeros therefore collapse and trailing zeros
                ' vanish: 500 gives 伍佰, 505 gives 伍佰零伍.
                If Microsoft.VisualBasic.Left(kk, 1) = "零" Or kk = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "拾"
            End If
            kk = yy & kk
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then         '百元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(kk, 1) = "零" Or kk = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "佰"
            End If
            kk = yy & kk
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '仟元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(kk, 1) = "零" Or kk = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "仟"
            End If
            kk = yy & kk
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        ' Digits five to eight repeat the same pattern into ww.
        If st1 <> String.Empty Then      '万元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                yy = ""
            Else : yy = ntoc(ii)
            End If
            ww = yy
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '拾万元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ww, 1) = "零" Or ww = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "拾"
            End If
            ww = yy & ww
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then         '百万元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ww, 1) = "零" Or ww = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "佰"
            End If
            ww = yy & ww
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '仟万元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ww, 1) = "零" Or ww = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "仟"
            End If
            ww = yy & ww
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        ' 万 is added only when the group has a nonzero digit, so 100,000,000 writes no 万.
        If ww <> String.Empty Then
            ww = ww & "万"
        End If
        '亿元部分
        If st1 <> String.Empty Then        '亿元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                yy = ""
            Else : yy = ntoc(ii)
            End If
            ee = yy
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '拾亿元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ee, 1) = "零" Or ee = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "拾"
            End If
            ee = yy & ee
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then         '百亿元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ee, 1) = "零" Or ee = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "佰"
            End If
            ee = yy & ee
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If st1 <> String.Empty Then        '仟亿元个位
            ii = Microsoft.VisualBasic.Right(st1, 1)
            If ii = "0" Then
                If Microsoft.VisualBasic.Left(ee, 1) = "零" Or ee = String.Empty Then
                    yy = ""
                Else : yy = "零"
                End If
            Else : yy = ntoc(ii) & "仟"
            End If
            ee = yy & ee
            st1 = Microsoft.VisualBasic.Left(st1, Len(st1) - 1)
        End If
        If ee <> String.Empty Then
            ee = ee & "亿"
            ' When the 万 group is empty and the units group starts with a nonzero digit, 零 marks
            ' the gap: 100,001,000 gives 壹亿零壹仟元整.
            If ww = String.Empty And kk <> String.Empty And Microsoft.VisualBasic.Left(kk, 1) <> "零" Then
                ee = ee & "零"
            End If
        End If
        ' Because of the fixed two-decimal format, the last two characters are always the 角 and 分
        ' digits.
        st2 = Microsoft.VisualBasic.Right(strnn, 2) '小数取两位
        st3 = Microsoft.VisualBasic.Left(st2, 1)
        If st3 <> "0" Then
            yy = ntoc(st3) & "角"
        Else : yy = ""
        End If
        xx = yy
        st4 = Microsoft.VisualBasic.Right(st2, 1)
        If st4 <> "0" Then
            ' With no 角, the 分 gets a leading 零, so 12.05 gives 壹拾贰元零伍分.
            If xx = String.Empty Then
                yy = "零" & ntoc(st4) & "分"
            Else : yy = ntoc(st4) & "分"
            End If
        Else : yy = ""
        End If
        xx = xx & yy
        ' Groups are joined high to low. An all-zero integer part leaves ll empty, which becomes
        ' 零元, so 0.30 gives 零元叁角整.
        ll = (ee & ww & kk).Trim
        If ll = String.Empty Then
            ll = "零元"
        Else : ll = ll & "元"
        End If
        ' The sign comes from fff because nn dropped it: -3 gives 负叁元整.
        If fff < 0 Then
            ' 整 is appended unless the amount ends in 分.
            jg = "负" & ll & xx
        Else
            jg = ll & xx
        End If
        ' Testing st4 instead of xx means 整 also follows 角: 1.50 gives 壹元伍角整.
        If st4 = "0" Then jg = jg & "整"
        getymb = jg
        Exit Function
    End Function
    ''' <summary>
    ''' Maps one digit character to its uppercase financial numeral. getymb passes it only digits
    ''' from the formatted absolute value, so the "-" case is never reached from there.
    ''' </summary>
    Function ntoc(ByVal cc As String) As String
        Select Case cc
            Case "0"
                rr = "零"
            Case "1"
                rr = "壹"
            Case "2"
                rr = "贰"
            Case "3"
                rr = "叁"
            Case "4"
                rr = "肆"
            Case "5"
                rr = "伍"
            Case "6"
                rr = "陆"
            Case "7"
                rr = "柒"
            Case "8"
                rr = "捌"
            Case "9"
                rr = "玖"
            Case "-"
                rr = "负"
        End Select
        ntoc = rr
    End Function
    ''' <summary>
    ''' Shows a fixed information message box; it reads and changes no field.
    ''' </summary>
    Sub about()
        MsgBox("人民币大写输出类库，最大可管理玖仟多亿金额，精确到角分。" & Chr(13) & Chr(13) & _
        "开发者：张三" & Chr(13) & Chr(13) & "E-mail:author@mail.example", MsgBoxStyle.Information, _
        "欢迎使用" & "       " & "版本：Ver 1.01,未注册")
    End Sub
End Class
