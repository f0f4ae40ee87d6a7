''' <summary>
''' Holds the state of a digit-entry calculator with five stored Decimal slots: the current value,
''' decimal-entry flags, the two operand strings and operator, and error text. A caller builds the
''' value digit by digit through AddHyoji, sets Sahen, Uhen and Enzan, then calls Keisan. Keisan
''' computes in Decimal, passes the result through Keka_Check to cut it to Hyoji_Keta digits, and
''' writes it back to Hyoji along with a matching Omomi, so later digit entry continues at the right
''' place. On failure Err and ErrHyoji are set and Hyoji keeps its old value. Back, Syoki, Equal and
''' Enzansi are only stored here for the caller.
''' </summary>
Public Class CalcEngine
    ''' <summary>
    ''' Total digit limit (12) that Keka_Check reads through Hyoji_Keta, both for the integer part
    ''' and for the whole truncated result.
    ''' </summary>
    Private MAX_KETA As Integer
    Private decHyoji As Decimal
    ''' <summary>
    ''' Power of ten for the place of the last fractional digit; 1 means no fractional digit is in
    ''' place yet.
    ''' </summary>
    Private decOmomi As Decimal
    Private bolSyosu As Boolean
    Private bolSyoki As Boolean
    Private bolEqual As Boolean
    Private strErrHyoji As String
    Private strSahen As String
    Private strUhen As String
    Private strEnzan As String
    Private bolEnzansi As Boolean
    ''' <summary>
    ''' Five slots, each paired with the bolMemoErr entry at the same position; intIndex picks which
    ''' error flag MemoErr reads or writes.
    ''' </summary>
    Private decMemo(4) As Decimal
    Private intIndex As Integer
    Private bolMemoErr(4) As Boolean
    Private bolBack As Boolean
    Private bolErr As Boolean
    Public Sub New()
        MAX_KETA = 12
        decHyoji = 0
        decOmomi = 1
        bolSyosu = False
        bolSyoki = False
        bolEqual = False
        strErrHyoji = ""
        strSahen = ""
        strUhen = ""
        strEnzan = ""
        bolEnzansi = False
        decMemo(0) = 0
        decMemo(1) = 0
        decMemo(2) = 0
        decMemo(3) = 0
        decMemo(4) = 0
        intIndex = 0
        bolMemoErr(0) = False
        bolMemoErr(1) = False
        bolMemoErr(2) = False
        bolMemoErr(3) = False
        bolMemoErr(4) = False
        bolBack = True
        bolErr = False

        decHyoji = 0
        decOmomi = 1
        bolSyosu = False
        bolSyoki = False
        strSahen = ""
        strUhen = ""
        strEnzan = ""
        bolBack = True
        bolErr = False
        bolEqual = False
        strErrHyoji = ""
        '配列のセットで使う
        Memo_Init()
        intIndex = 0
        bolEnzansi = False
    End Sub
    Public ReadOnly Property Hyoji_Keta() As Integer
        Get
            Return MAX_KETA
        End Get
    End Property
    Public Property Hyoji() As Decimal
        Get
            Return decHyoji
        End Get
        Set(ByVal value As Decimal)
            decHyoji = value
        End Set
    End Property
    Public WriteOnly Property AddHyoji() As String
        Set(ByVal value As String)
            ' A "0" typed while in integer mode with a zero value is dropped, so leading zeros
            ' never accumulate.
            If bolSyosu = False Then
                If decHyoji = 0 Then
                    If value = "0" Then
                        Exit Property
                    End If
                End If
            End If
            ' In fraction mode each digit goes one place further right, e.g. value 1.2 with
            ' decOmomi 10 plus "5" gives decOmomi 100 and 1.2 + 0.05 = 1.25.
            If bolSyosu Then
                decOmomi = decOmomi * 10
                If decHyoji < 0 Then
                    decHyoji = decHyoji + decimal.Parse("-" & value) / decOmomi
                Else
                    decHyoji = decHyoji + decimal.Parse(value) / decOmomi
                End If
            Else
                ' A negative value gets the digit subtracted, so -12 plus "3" becomes -123 rather
                ' than -117.
                If decHyoji < 0 Then
                    decHyoji = decHyoji * 10 + decimal.Parse("-" & value)
                Else
                    decHyoji = decHyoji * 10 + decimal.Parse(value)
                End If
            End If
        End Set
    End Property
    Public Property Syosu() As Boolean
        Get
            Return bolSyosu
        End Get
        Set(ByVal value As Boolean)
            bolSyosu = value
        End Set
    End Property
    Public Property Syoki() As Boolean
        Get
            Return bolSyoki
        End Get
        Set(ByVal value As Boolean)
            bolSyoki = value
        End Set
    End Property
    Public Property Sahen() As String
        Get
            Return strSahen
        End Get
        Set(ByVal value As String)
            strSahen = value
        End Set
    End Property
    Public Property Uhen() As String
        Get
            Return strUhen
        End Get
        Set(ByVal value As String)
            strUhen = value
        End Set
    End Property
    Public Property Enzan() As String
        Get
            Return strEnzan
        End Get
        Set(ByVal value As String)
            strEnzan = value
        End Set
    End Property
    ''' <summary>
    ''' Applies strEnzan to the parsed operands; Decimal.Parse throws if either string is not a
    ''' number, and an operator other than the four listed returns with nothing changed.
    ''' </summary>
    Public Sub Keisan()
        Dim decKeka As Decimal = 0
        Dim bolOverflow As Boolean = False
        Dim intKeta As Integer
        Dim str1 As String = ""
        Dim ary1() As String
        ReDim ary1(1)
        ary1(0) = ""
        ary1(1) = ""
        Select Case strEnzan
            Case "+"
                decKeka = decimal.Parse(strSahen) + decimal.Parse(strUhen)
            Case "-"
                decKeka = decimal.Parse(strSahen) - decimal.Parse(strUhen)
            Case "*"
                decKeka = decimal.Parse(strSahen) * decimal.Parse(strUhen)
            Case "/"
                ' Division by zero is reported as an error before dividing, leaving decHyoji as it
                ' was.
                If decimal.Parse(strUhen) = 0 Then
                    Me.bolErr = True
                    strErrHyoji = "0割エラー"
                    Exit Sub
                End If
                decKeka = decimal.Parse(strSahen) / decimal.Parse(strUhen)
            Case Else
                Exit Sub
        End Select
        ' str1 receives the result truncated to fit Hyoji_Keta digits, and bolOverflow comes back
        ' True when the integer part does not fit.
        Keka_Check(decKeka, bolOverflow, str1)
        If bolOverflow = True Then
            Me.bolErr = True
            strErrHyoji = "ｵｰﾊﾞｰﾌﾛｰ"
            Exit Sub
        End If
        decKeka = decimal.Parse(str1)
        str1 = Format(decKeka)
        ' After trailing zeros are trimmed, the fractional part's length gives the count of real
        ' decimal places, e.g. 1.25 gives "25" and a length of 2.
        ary1 = str1.Split("."c)
        ary1(1) = ary1(1).TrimEnd("0"c)

        intKeta = ary1(1).Length
        If decKeka = 0 Then
            decOmomi = 1
        Else
            ' With 2 decimal places decOmomi becomes 100, so a digit typed next lands in the
            ' thousandths; at 10 or above with 11 or more decimal places, one is subtracted from
            ' the power.
            If decKeka < 10 Or intKeta < 11 Then
                decOmomi = Math.Pow(10, (ary1(1).Length))
            Else
                decOmomi = Math.Pow(10, (ary1(1).Length)) - 1
            End If
        End If
        decHyoji = decKeka
    End Sub
    '整数部は12桁まで　小数部の桁計算
    Public Sub Keka_Check(ByVal dec As Decimal, ByRef err As Boolean, ByRef str As String)
        Dim Y As String = ""
        Dim i As Integer
        Dim j As Decimal
        Dim ind As Integer = 0

        Dim intLength As Integer
        i = 0
        ' Decimal places allowed are 12 minus the integer digit count, e.g. 123.456789 has 3
        ' integer digits and leaves 9.
        intLength = CStr(Fix(Math.Abs(dec))).Length
        intLength = Hyoji_Keta - intLength
        Y = "0."
        ' The loop adds intLength + 1 zeros, so the format string has one more decimal place than
        ' the truncation keeps.
        For i = 0 To intLength
            Y = Y + "0"
        Next i
        j = Math.Pow(10, intLength)
        If dec < 0 Then
            ' Scaling by j and taking Ceiling for negatives and Floor otherwise truncates toward
            ' zero, e.g. 123.4567891 becomes 123.456789.
            Y = Format(Math.Ceiling(dec * j) / j, Y)
        Else
            Y = Format(Math.Floor(dec * j) / j, Y)
        End If
        ' err starts True and is cleared only when a "." is copied; if more than Hyoji_Keta digits
        ' are met first, the sub exits with err still True, which Keisan reports as overflow.
        err = True
        str = ""
        ind = 0
        For i = 0 To Y.Length - 1
            Select Case Y.Substring(i, 1)
                Case "-"
                    str = "-"
                Case "."
                    str = str + "."
                    err = False
                Case Else
                    str = str + Y.Substring(i, 1)
                    ind = ind + 1
            End Select
            ' Copying stops once the 13th digit has been appended.
            If ind > Hyoji_Keta Then
                Exit Sub
            End If
        Next i

    End Sub
    ''' <summary>
    ''' Arrays are reference types, so the getter hands out the engine's own array; the caller's
    ''' changes to it change the stored values.
    ''' </summary>
    Public Property Memo() As Decimal()
        Get
            Return decMemo
        End Get
        Set(ByVal value As Decimal())
            decMemo = value
        End Set
    End Property
    Public Property Index() As Integer
        Get
            Return intIndex
        End Get
        Set(ByVal value As Integer)
            intIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Zeroes all five values and clears their error flags; the constructor calls it, and a caller
    ''' can call it again to reset them.
    ''' </summary>
    Public Sub Memo_Init()
        Dim i As Integer = 0
        For i = 0 To 4
            decMemo(i) = 0
            bolMemoErr(i) = False
        Next i
    End Sub
    Public Property Back() As Boolean
        Get
            Return bolBack
        End Get
        Set(ByVal value As Boolean)
            bolBack = value
        End Set
    End Property
    Public Property Err() As Boolean
        Get
            Return bolErr
        End Get
        Set(ByVal value As Boolean)
            bolErr = value
        End Set
    End Property
    Public Property Equal() As Boolean
        Get
            Return bolEqual
        End Get
        Set(ByVal value As Boolean)
            bolEqual = value
        End Set
    End Property
    Public Property Omomi() As Decimal
        Get
            Return decOmomi
        End Get
        Set(ByVal value As Decimal)
            decOmomi = value
        End Set
    End Property
    Public Property Enzansi() As Boolean
        Get
            Return bolEnzansi
        End Get
        Set(ByVal value As Boolean)
            bolEnzansi = value
        End Set
    End Property
    Public Property ErrHyoji() As String
        Get
            Return strErrHyoji
        End Get
        Set(ByVal value As String)
            strErrHyoji = value
        End Set
    End Property

    ''' <summary>
    ''' Index must be 0 to 4 before this is read or written, because it indexes bolMemoErr directly.
    ''' </summary>
    Public Property MemoErr() As Boolean
        Get
            Return bolMemoErr(Index)
        End Get
        Set(ByVal value As Boolean)
            bolMemoErr(Index) = value
        End Set
    End Property
End Class
