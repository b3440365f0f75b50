Option Explicit On
Option Infer Off
Imports System.Data.DataSet
Imports System.Data.DataTable
Imports System.Data
Imports System.Runtime.InteropServices.Marshal

''' <summary>
''' The money, table, colour and COM helpers are Shared members. TwoArraylist and Rational are
''' nested types used through their own instances.
''' </summary>
Public Class CGeneral

    ''' <summary>
    ''' This function is used to convert a fullstring-formatted number into a prefix-formatted string.
    ''' </summary>
    ''' <param name="number">a fullstring-formatted number.</param>
    ''' <returns>a  prefix-formatted string.</returns>
    ''' <remarks></remarks>
    Public Shared Function FormatNoPrefix(ByVal number As String) As String

        Dim dec As String
        Dim numDec As String
        Dim count As Long
        Dim temp As String
        Dim sign As String
        Dim iend As Integer
        Dim i As Integer
        Dim istart As Integer
        Dim loopcount As Integer
        Dim remainder As Integer

        number = number.Trim

        ' Non-numeric text, including an empty string, comes back unchanged. This also keeps
        ' number non-empty for the sign test below.
        If Not IsNumeric(number) Then
            Return number
        End If

        number = number.Replace(" ", "")

        sign = ""

        If (number.Substring(0, 1).Equals("-")) Then
            sign = "-"
            number = number.Remove(0, 1)
        End If

        'if the number is decimal
        'use dec to hold the thousand separator for the integer part.
        numDec = ""
        dec = "."
        ' The group separator is the opposite of the decimal mark found: "1234567.5" becomes
        ' "1,234,567.5" and "1234567,5" becomes "1.234.567,5". With no decimal mark the separator
        ' is ".".
        If (number.Contains(".")) Then
            dec = ","
            numDec = Split(number, ".")(1)
            numDec = "." & numDec
            number = Split(number, ".")(0)
        ElseIf (number.Contains(",")) Then
            dec = "."
            numDec = Split(number, ",")(1)
            numDec = "," & numDec
            number = Split(number, ",")(0)
        End If

        ' The round trip through Long drops leading zeros, so "007" becomes "7". More digits than
        ' a Long holds raise an OverflowException.
        count = CLng(number)
        number = CStr(count)
        temp = sign

        If (number.Length <= 3) Then
            If (numDec <> "") Then
                'With dec part
                Return sign & number & numDec
            Else
                'w/o numDec
                Return sign & number
            End If

        Else
            'there are more than 3 digit number
            loopcount = number.Length \ 3
            ' With 7 digits, loopcount is 2 and remainder is 1. The text is built as "1" plus
            ' separator, then "234" plus separator, then the last group "567". With 6 digits it is
            ' "123" plus separator, then "456".
            remainder = number.Length Mod 3
            istart = 0
            iend = loopcount - 1

            'if remainder exist then start with remainder first
            If remainder <> 0 Then
                temp = temp & number.Substring(istart, remainder) & dec
                istart = istart + remainder
            End If


            For i = 1 To iend
                temp = temp & number.Substring(istart, 3) & dec
                istart = istart + 3
            Next

            ' The last group takes no trailing separator, which is why the loop stops one group
            ' short.
            temp = temp & number.Substring(istart, 3)

            If (numDec <> "") Then
                temp = temp & numDec
            End If

            Return temp
        End If

    End Function

    Public Shared Function RemoveFormatNoprefix(ByVal text As String) As String
        ' This removes the "Rp" prefix and the group separators and keeps the decimal mark. Which
        ' symbol is the decimal mark is decided from the text itself in the cases below.
        Dim cleanString As String
        Dim BoolRemove As Boolean

        cleanString = text
        cleanString = text.Replace("Rp", "")


        'case 1 final:(with . and ,)
        If cleanString.Contains(".") And cleanString.Contains(",") Then
            'remove . or 
            If (cleanString.IndexOf(".") < cleanString.IndexOf(",")) Then
                'cek tengah pake titik
                cleanString = cleanString.Replace(".", "")
                ' The symbol that comes first is the group separator and the later one is the
                ' decimal mark, so "Rp 1.234,50" becomes "1234,50".
                cleanString = cleanString.Replace(" ", "")
            Else
                ' Here the comma came first, so "1,234.50" becomes "1234.50".
                cleanString = cleanString.Replace(",", "")
                cleanString = cleanString.Replace(" ", "")
            End If
            Return cleanString.Trim
        End If


        'case2 final: (with two or more of the same symbol) 
        BoolRemove = (cleanString.Contains(".") And cleanString.Substring(cleanString.IndexOf(".") + 1).Contains("."))
        ' A repeated symbol is treated as a group separator and every occurrence is removed, so
        ' "1.234.567" becomes "1234567".
        If BoolRemove Then
            cleanString = cleanString.Replace(".", "")
            cleanString = cleanString.Replace(" ", "")
            Return cleanString.Trim
        End If

        'case 3 final
        BoolRemove = (cleanString.Contains(",") And cleanString.Substring(cleanString.IndexOf(",") + 1).Contains(","))
        If BoolRemove Then
            cleanString = cleanString.Replace(",", "")
            cleanString = cleanString.Replace(" ", "")
            Return cleanString.Trim
        End If


        'case 4 final: (with only one of any symbol)
        'if with only one . symbol


        If cleanString.Contains(".") Then
            ' A lone symbol followed by exactly three characters is read as a group separator, and
            ' anything else as a decimal mark. "1.234" becomes "1234" and "1.5" stays, so "1.500"
            ' is read as 1500.
            BoolRemove = Split(cleanString, ".")(1).Length = 3 'after the symbol has 3 digit then remove 
            If BoolRemove Then
                cleanString = cleanString.Replace(".", "")
                cleanString = cleanString.Replace(" ", "")
            End If
            Return cleanString.Trim
        End If

        If cleanString.Contains(",") Then
            BoolRemove = Split(cleanString, ",")(1).Length = 3
            If BoolRemove Then
                cleanString = cleanString.Replace(",", "")
                cleanString = cleanString.Replace(" ", "")
            End If
            Return cleanString.Trim
        End If

        Return cleanString.Trim
    End Function
    ''' <summary>
    ''' One generator for every pick, so picks made in quick succession still differ.
    ''' </summary>
    Private Shared RandomBrush As New Random()

    Public Shared Function PICK_RANDOM_BRUSH_COLOR() As Brush
        Dim arr As Array
        arr = BRUSH_COLOR()

        'random it
        Dim r As Random = RandomBrush
        Dim rand As Byte
        ' The upper bound of Next is exclusive, so the index lies between 0 and the last brush
        ' and fits the Byte.
        rand = CInt(r.Next(0, arr.Length))

        'so random value is selected from arrays
        Return arr(rand)
    End Function
    ''' <summary>
    ''' fungsi ini berfungsi hanya untuk mengembalikkan sebuah Array Of BRUSH_COLOR. 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function BRUSH_COLOR() As Array

        'there are 133 brush colour
        Dim arr(132) As Brush

        ' These are shared system brushes, so callers must not dispose them. A new array is built
        ' on each call.
        arr(0) = Brushes.AliceBlue
        arr(1) = Brushes.Blue
        arr(2) = Brushes.Pink
        arr(3) = Brushes.Brown
        arr(4) = Brushes.BurlyWood
        arr(5) = Brushes.CadetBlue
        arr(6) = Brushes.Chartreuse
        arr(7) = Brushes.Chocolate
        arr(8) = Brushes.Coral
        arr(9) = Brushes.CornflowerBlue
        arr(10) = Brushes.Cornsilk
        arr(11) = Brushes.Crimson
        arr(12) = Brushes.Cyan
        arr(13) = Brushes.DarkBlue
        arr(14) = Brushes.DarkCyan
        arr(15) = Brushes.DarkGoldenrod
        arr(16) = Brushes.DarkGray
        arr(17) = Brushes.DarkGreen
        arr(18) = Brushes.DarkKhaki
        arr(19) = Brushes.DarkMagenta
        arr(20) = Brushes.DarkOliveGreen
        arr(21) = Brushes.DarkOrange
        arr(22) = Brushes.DarkOrchid
        arr(23) = Brushes.DarkRed
        arr(24) = Brushes.DarkSalmon
        arr(25) = Brushes.DarkSeaGreen
        arr(26) = Brushes.DarkSlateBlue
        arr(27) = Brushes.DarkSlateGray
        arr(28) = Brushes.DarkTurquoise
        arr(29) = Brushes.DarkViolet
        arr(30) = Brushes.DeepPink
        arr(31) = Brushes.DeepSkyBlue
        arr(32) = Brushes.DimGray
        arr(33) = Brushes.DodgerBlue
        arr(34) = Brushes.Firebrick
        arr(35) = Brushes.FloralWhite
        arr(36) = Brushes.ForestGreen
        arr(37) = Brushes.Fuchsia
        arr(38) = Brushes.Gainsboro
        arr(39) = Brushes.GhostWhite
        arr(40) = Brushes.Gold
        arr(41) = Brushes.Goldenrod
        arr(42) = Brushes.Gray
        arr(43) = Brushes.Green
        arr(44) = Brushes.GreenYellow
        arr(45) = Brushes.Honeydew
        arr(46) = Brushes.HotPink
        arr(47) = Brushes.IndianRed
        arr(48) = Brushes.Indigo
        arr(49) = Brushes.Ivory
        arr(50) = Brushes.Khaki
        arr(51) = Brushes.Lavender
        arr(52) = Brushes.LavenderBlush
        arr(53) = Brushes.LawnGreen
        arr(54) = Brushes.LemonChiffon
        arr(55) = Brushes.LightBlue
        arr(56) = Brushes.LightCoral
        arr(57) = Brushes.LightCyan
        arr(58) = Brushes.LightGoldenrodYellow
        arr(59) = Brushes.LightGray
        arr(60) = Brushes.LightGreen
        arr(61) = Brushes.LightPink
        arr(62) = Brushes.LightSalmon
        arr(63) = Brushes.LightSeaGreen
        arr(64) = Brushes.LightSkyBlue
        arr(65) = Brushes.LightSlateGray
        arr(66) = Brushes.LightSteelBlue
        arr(67) = Brushes.LightYellow
        arr(68) = Brushes.Lime
        arr(69) = Brushes.LimeGreen
        arr(70) = Brushes.Linen
        arr(71) = Brushes.Magenta
        arr(72) = Brushes.Maroon
        arr(73) = Brushes.MediumAquamarine
        arr(74) = Brushes.MediumBlue
        arr(75) = Brushes.MediumOrchid
        arr(76) = Brushes.MediumPurple
        arr(77) = Brushes.MediumSeaGreen
        arr(78) = Brushes.MediumSlateBlue
        arr(79) = Brushes.MediumSpringGreen
        arr(80) = Brushes.MediumTurquoise
        arr(81) = Brushes.MediumVioletRed
        arr(82) = Brushes.MidnightBlue
        arr(83) = Brushes.MintCream
        arr(84) = Brushes.MistyRose
        arr(85) = Brushes.Moccasin
        arr(86) = Brushes.NavajoWhite
        arr(87) = Brushes.Navy
        arr(88) = Brushes.OldLace
        arr(89) = Brushes.Olive
        arr(90) = Brushes.OliveDrab
        arr(91) = Brushes.Orange
        arr(92) = Brushes.OrangeRed
        arr(93) = Brushes.Orchid
        arr(94) = Brushes.PaleGoldenrod
        arr(95) = Brushes.PaleGreen
        arr(96) = Brushes.PaleTurquoise
        arr(97) = Brushes.PaleVioletRed
        arr(98) = Brushes.PapayaWhip
        arr(99) = Brushes.PeachPuff
        arr(100) = Brushes.Peru
        arr(101) = Brushes.Pink
        arr(102) = Brushes.Plum
        arr(103) = Brushes.PowderBlue
        arr(104) = Brushes.Purple
        arr(105) = Brushes.Red
        arr(106) = Brushes.RosyBrown
        arr(107) = Brushes.RoyalBlue
        arr(108) = Brushes.SaddleBrown
        arr(109) = Brushes.Salmon
        arr(110) = Brushes.SandyBrown
        arr(111) = Brushes.SeaGreen
        arr(112) = Brushes.SeaShell
        arr(113) = Brushes.Sienna
        arr(114) = Brushes.Silver
        arr(115) = Brushes.SkyBlue
        arr(116) = Brushes.SlateBlue
        arr(117) = Brushes.SlateGray
        arr(118) = Brushes.Snow
        arr(119) = Brushes.SpringGreen
        arr(120) = Brushes.SteelBlue
        arr(121) = Brushes.Tan
        arr(122) = Brushes.Teal
        arr(123) = Brushes.Thistle
        arr(124) = Brushes.Tomato
        arr(125) = Brushes.Transparent
        arr(126) = Brushes.Turquoise
        arr(127) = Brushes.Violet
        arr(128) = Brushes.Wheat
        arr(129) = Brushes.White
        arr(130) = Brushes.WhiteSmoke
        arr(131) = Brushes.Yellow
        arr(132) = Brushes.YellowGreen

        Return arr
    End Function
    Public Class TwoArraylist

        ''' <summary>
        ''' The two lists run in parallel. Add and Clear always touch both, so an index reads a
        ''' matching pair, and Count, taken from the first list, holds for both.
        ''' </summary>
        Private FirstValues As New ArrayList
        Private SecondValues As New ArrayList
        ''' <summary>
        ''' FORMAT: ADD(FirstValue,SecondValue)
        ''' </summary>
        ''' <param name="FirstValue"></param>
        ''' <param name="SecondValue"></param>
        ''' <remarks></remarks>
        Public Sub Add(ByVal FirstValue As String, ByVal SecondValue As String)
            FirstValues.Add(FirstValue)
            SecondValues.Add(SecondValue)
        End Sub
        Public Sub Clear()
            FirstValues.Clear()
            SecondValues.Clear()
        End Sub
        ''' <summary>
        ''' FORMAT: Item1("0")
        ''' </summary>
        ''' <param name="Index"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public ReadOnly Property Item1(ByVal Index As String) As String
            Get
                ' Index is a numeric string converted with CInt, so "0" reads the first pair, and
                ' text that is not a number raises an InvalidCastException. As the Default
                ' property, list("0") reads this value.
                Return (FirstValues.Item(CInt(Index)))
            End Get
        End Property
        ''' <summary>
        ''' FORMAT: Item2("0")
        ''' </summary>
        ''' <param name="Index"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Item2(ByVal Index As String) As String
            Get
                Return (SecondValues.Item(CInt(Index)))
            End Get
        End Property
        Public ReadOnly Property Count()
            Get
                Return FirstValues.Count
            End Get
        End Property
    End Class
    Public Shared ReadOnly Property GetRandomNumber() As Integer
        Get
            'always generate random number for production
            Dim rnd As New Random()
            ' Next() returns a value from 0 up to, but not including, Int32.MaxValue.
            Return rnd.Next()
        End Get
    End Property
    Public Shared Function NilaiIntegerTerdekatAtas(ByVal Inputx As Long) As Long
        Dim index As Integer
        Dim digitpertama As Integer
        Dim panjang As Integer
        Dim outputx As Long = 0
        Dim Strw As String
        ' The result is the first digit plus one, followed by zeros. 3456 gives 4000, 999 gives
        ' 1000, an exact 3000 still gives 4000, and 0 gives 1. The input must be non-negative,
        ' since the leading character is read as a digit.
        Strw = CStr(Inputx)
        panjang = Strw.Length
        digitpertama = CDbl(Mid(Strw, 1, 1)) + 1
        outputx = digitpertama
        For index = 1 To panjang - 1
            outputx = outputx * 10
        Next
        Return outputx
    End Function
    Public Shared Function NilaiMaks(ByVal dtx As System.Data.DataTable, ByVal KolomIndeks As Integer) As Long
        Dim index As Integer
        ' The first row seeds the maximum, so the table needs at least one row, and that cell must
        ' convert to Long.
        Dim outputx As Long = CLng(dtx.Rows(0).Item(KolomIndeks))

        For index = 0 To dtx.Rows.Count - 1
            If outputx < dtx.Rows(index).Item(KolomIndeks) Then
                outputx = dtx.Rows(index).Item(KolomIndeks)
            End If
        Next index
        Return outputx
    End Function
    ''' <summary>
    ''' this class will contain only RationalExpression
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Rational
#Region "Structure Part"
        ''' <summary>
        ''' Rational can be changed through its Numerator and Denominator setters. Negate and
        ''' GetCommonDenominator write into their arguments, while the arithmetic methods
        ''' return new reduced objects.
        ''' </summary>
        Private Structure RationalStructure

            '' A rational value consists of two integer valuea ; numerator and denominator.

            Public Numerator As Integer
            Public Denominator As Integer


        End Structure

#End Region

#Region "Constructor Part"
        'constructor
        Sub New(ByVal RationalValue As Rational)

            ' Both fields are copied into a new structure, so later changes to either object do
            ' not affect the other.
            Me.RationalValue = New RationalStructure
            With Me.RationalValue
                .Numerator = RationalValue.Numerator
                .Denominator = RationalValue.Denominator
            End With

        End Sub
        Sub New(ByVal StrRationalValue As String)
            'we can create a new rational value by :
            Dim ListData() As String
            ' The text must be in "a/b" form, and both parts go through CInt.
            ListData = Split(StrRationalValue, "/")
            RationalValue = New RationalStructure
            With Me.RationalValue
                .Numerator = CInt(ListData(0))
                .Denominator = CInt(ListData(1))
            End With
        End Sub

        Sub New(ByVal Numerator As Integer, ByVal Denominator As Integer)

            RationalValue = New RationalStructure
            With RationalValue
                .Numerator = Numerator
                .Denominator = Denominator
            End With
        End Sub
#End Region

#Region "Members Part"
        '// The main purpose of this code is to manipulate the rational value. 
        'A rational value have two property; numerator(a/b) and denominator(a/b) 

        '   A quotient of two integers is called a rational number 
        '   A rational expression is one that can be expressed as a ratio of integer values
        '   A fraction is a number expressed as a ratio of two integers. 


        Private RationalValue As RationalStructure

        Public Property Numerator() As Integer
            Set(ByVal Value As Integer)
                RationalValue.Numerator = Value
            End Set
            Get
                Numerator = RationalValue.Numerator
            End Get
        End Property
        Public Property Denominator() As Integer
            Set(ByVal Value As Integer)
                RationalValue.Denominator = Value
            End Set
            Get
                Denominator = RationalValue.Denominator
            End Get
        End Property
        ''' <summary>
        ''' Zero value
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property Zero() As Rational
            Get
                ' A new object is built on each call, so changing a returned Zero or One never
                ' alters later ones.
                Return (New Rational(0, 1))
            End Get
        End Property
        ''' <summary>
        ''' One value
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property One() As Rational
            Get
                Return (New Rational(1, 1))
            End Get
        End Property

        Public Shared Function IsDivided(ByVal i As Integer, ByVal j As Integer) As Boolean
            Dim divided As Boolean
            ' A zero divisor is reported as dividing, so no Mod by zero is evaluated. A zero
            ' dividend also counts as divided.
            If (j = 0) Then
                'ERROR: cannot divide by zero
                divided = True
            Else
                divided = CBool((i Mod j = 0) Or (i = 0))
            End If
            Return divided

        End Function

        ''' <summary>
        ''' When Adding or Subtracting rational values, get our common denominator
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetCommonDenominator(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Integer
            ' This returns a common denominator, not always the least one. It is the larger
            ' denominator when one divides the other, otherwise their product. For 1/4 and 1/6 it
            ' gives 24, not 12, and Add and Subtract leave the reduction to Simplify. A Nothing
            ' argument counts as zero.
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero()
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero()

            ' A zero denominator is set to 1 on the passed object itself, so the caller's value is
            ' changed, not a copy.
            If RationalValue1.Denominator = 0 Then RationalValue1.Denominator = 1
            If RationalValue2.Denominator = 0 Then RationalValue2.Denominator = 1

            Dim denominator1 As Integer
            denominator1 = RationalValue1.Denominator
            Dim denominator2 As Integer
            denominator2 = RationalValue2.Denominator


            ' IsDivided(d1, d2) is true when d2 divides d1, so for denominators 6 and 3 this
            ' returns 6.
            If (IsDivided(denominator1, denominator2)) Then
                Return denominator1
            End If

            If (IsDivided(denominator2, denominator1)) Then
                Return denominator2
            End If

            Return (denominator1) * (denominator2)

        End Function

        ''' <summary>
        ''' If numerator = 0 then it is zero 
        ''' </summary>
        ''' <param name="RationalValue"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsZero(ByVal RationalValue As Rational) As Boolean

            If RationalValue Is Nothing Then Return True
            If RationalValue.Numerator = 0 Then Return True

            Return False

        End Function
        Public Shared Function IsNegative(ByVal RationalValue As Rational) As Boolean

            If RationalValue Is Nothing Then Return False
            ' The sign comes from both parts, so 2/-5 is negative and -2/-5 is not. A zero
            ' numerator or zero denominator is never negative.
            If ((RationalValue.Numerator < 0) And (RationalValue.Denominator > 0)) Then Return True
            If ((RationalValue.Numerator > 0) And (RationalValue.Denominator < 0)) Then Return True

            Return False

        End Function

        Public Shared Function Negate(ByVal RationalValue As Rational) As Rational
            If RationalValue Is Nothing Then RationalValue = Rational.Zero
            ' This changes the passed object and returns that same instance, so the caller's value
            ' is negated as well.
            RationalValue.Numerator = (-1) * (RationalValue.Numerator)
            Return RationalValue
        End Function

        ''' <summary>
        ''' The reduced fraction of two amounts, such as an heir's amount over net plus bequest.
        ''' Amounts past the Integer range are first divided by ten together, which keeps their ratio.
        ''' </summary>
        Public Shared Function Simplify(ByVal Numerator As Decimal, ByVal Denominator As Decimal) As Rational
            While Math.Abs(Numerator) > Integer.MaxValue OrElse Math.Abs(Denominator) > Integer.MaxValue
                Numerator /= 10
                Denominator /= 10
            End While
            Return Simplify(New Rational(CInt(Numerator), CInt(Denominator)))
        End Function

        ''' <summary>
        ''' Reducing a Fraction for example: (2/5) and put the minimum value of Numerator and Denominator to NewMinimumValue. MAKE SURE a/b is a fraction expression like: 5/2 2/5 2/-1
        ''' </summary>
        ''' <remarks>This function cannot directly from exact value to fraction It should be an expression of A/B instead</remarks>
        Public Shared Function Simplify(ByVal RationalValue As Rational) As Rational
            If RationalValue Is Nothing Then RationalValue = Rational.Zero()
            ' Any zero, whatever its denominator, comes back as a fresh 0/1.
            If IsZero(RationalValue) Then
                Return (Rational.Zero())
            End If

            '// Raw Simplification:

            Dim RationalIsNegative As Boolean 'there is possibility that the rational value is an negative rational
            Dim NewMinimumValue As Integer


            RationalIsNegative = IsNegative(RationalValue)

            NewMinimumValue = 0
            Dim NumeratorValue As Integer
            NumeratorValue = Math.Abs(RationalValue.Numerator) '2/5 --> 2
            Dim DenominatorValue As Integer
            DenominatorValue = Math.Abs(RationalValue.Denominator) '2/5 --> 5

            If (NumeratorValue <= DenominatorValue) Then
                NewMinimumValue = NumeratorValue
            Else
                NewMinimumValue = DenominatorValue 'new minimum value is the decrease of rational value into very small as possible
            End If
            If (IsDivided(NumeratorValue, DenominatorValue)) Then
                ' / yields a Double here, but the divisibility test above makes the quotient exact
                ' before it goes back into the Integer.
                NumeratorValue = NumeratorValue / DenominatorValue
                DenominatorValue = 1
            ElseIf (IsDivided(DenominatorValue, NumeratorValue)) Then
                DenominatorValue = DenominatorValue / NumeratorValue
                NumeratorValue = 1
            Else
                'The Best__Common_Denominator:
                Dim Divisor As Integer = 2
                ' The For bound is read only once, when the loop starts, so lowering
                ' NewMinimumValue inside the loop does not shorten it. The While loop strips each
                ' divisor completely, so later composite divisors find nothing left and the result
                ' is in lowest terms: 12/18 becomes 6/9 at 2, then 2/3 at 3.
                For Divisor = 2 To NewMinimumValue
                    While (IsDivided(NumeratorValue, Divisor)) AndAlso (IsDivided(DenominatorValue, Divisor))
                        NumeratorValue = (NumeratorValue) / (Divisor)
                        DenominatorValue = (DenominatorValue) / (Divisor)
                    End While

                    If (NumeratorValue <= DenominatorValue) Then
                        NewMinimumValue = NumeratorValue
                    Else
                        NewMinimumValue = DenominatorValue
                    End If

                Next Divisor

            End If
            '//--Create a new simplified rational value

            Dim RationalValueX As Rational
            RationalValueX = New Rational(1, 1)


            'new rational value with the val value is smaller than previous one

            If (RationalIsNegative) Then
                RationalValueX.Numerator = -NumeratorValue
            Else
                RationalValueX.Numerator = NumeratorValue
            End If


            RationalValueX.Denominator = DenominatorValue

            Return RationalValueX
        End Function
#End Region

#Region "Operator"
        ''' <summary>
        ''' In two rational values, we want to multiply them
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Multiply(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            ' A Nothing argument counts as zero, so the product is then zero. The result is
            ' reduced.
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero

            Dim RationalValue3 As New Rational(1, 1)
            RationalValue3.Numerator = (RationalValue1.Numerator) * (RationalValue2.Numerator)
            RationalValue3.Denominator = (RationalValue1.Denominator) * (RationalValue2.Denominator)

            Return Simplify(RationalValue3)

        End Function

        ''' <summary>
        ''' In two rational values, we want to divide them
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Divide(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero

            Dim RationalValue3 As New Rational(1, 1)
            RationalValue3.Numerator = (RationalValue1.Numerator) * (RationalValue2.Denominator)
            ' The divisor is inverted by cross-multiplying: 1/2 divided by 3/4 gives 4/6, reduced
            ' to 2/3.
            RationalValue3.Denominator = (RationalValue1.Denominator) * (RationalValue2.Numerator)

            Return Simplify(RationalValue3)

        End Function
        ''' <summary>
        ''' In two rational values, we want to add them
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Add(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero

            Dim CommonDenominator As Integer
            CommonDenominator = GetCommonDenominator(RationalValue1, RationalValue2)
            Dim RationalValue3 As New Rational(1, 1)
            ' The / operator yields a Double, but the division is exact because CommonDenominator
            ' is a multiple of each denominator. For 1/4 + 1/6 the common denominator is 24,
            ' giving 6 + 4 = 10, so 10/24, which Simplify reduces to 5/12.
            RationalValue3.Numerator = ((RationalValue1.Numerator * CommonDenominator) / (RationalValue1.Denominator)) + ((RationalValue2.Numerator * CommonDenominator) / (RationalValue2.Denominator))
            RationalValue3.Denominator = CommonDenominator
            Return Simplify(RationalValue3)

        End Function

        ''' <summary>
        ''' In two rational values, we want to subtract them
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Subtract(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero

            Dim CommonDenominator As Integer
            CommonDenominator = GetCommonDenominator(RationalValue1, RationalValue2)
            Dim RationalValue3 As New Rational(1, 1)
            RationalValue3.Numerator = ((RationalValue1.Numerator * CommonDenominator) / (RationalValue1.Denominator)) - ((RationalValue2.Numerator * CommonDenominator) / (RationalValue2.Denominator))
            RationalValue3.Denominator = CommonDenominator
            Return Simplify(RationalValue3)

        End Function

        ''' <summary>
        ''' This method gets the maximum value of two rational values 
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Max(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero
            Dim Difference As Rational

            ' A tie is not negative, so equal values return RationalValue1. The result is one of
            ' the argument objects, not a copy.
            Difference = Rational.Subtract(RationalValue1, RationalValue2)

            ''Return the greater value

            If (Rational.IsNegative(Difference)) Then
                Return (RationalValue2)
            End If

            Return (RationalValue1)

        End Function
        ''' <summary>
        ''' This method gets the minimum value of two rational values 
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Min(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Rational
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero
            Dim Difference As Rational


            ' The difference is taken in reverse order, so a negative result means RationalValue2
            ' is the smaller. On a tie, RationalValue1 is returned as the same instance.
            Difference = Rational.Subtract(RationalValue2, RationalValue1)

            ''Return the lesser value

            If (Rational.IsNegative(Difference)) Then
                Return (RationalValue2)
            End If

            Return (RationalValue1)
        End Function

        ''' <summary>
        ''' In a rational value, we want to examine whether the value is less than 1 . For example 2/5 or -2 /5
        ''' </summary>
        ''' <param name="RationalValue"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsLessThanOne(ByVal RationalValue As Rational) As Boolean
            If RationalValue Is Nothing Then RationalValue = Rational.Zero
            Dim SimplifiedRationalValue As Rational
            SimplifiedRationalValue = Simplify(RationalValue)
            ' Simplify returns a positive denominator, so the sign of numerator minus denominator
            ' shows which side of 1 the value lies. Negative values count as less than one.
            If SimplifiedRationalValue.Numerator - SimplifiedRationalValue.Denominator < 0 Then
                Return True
            End If
            Return False

        End Function


        ''' <summary>
        ''' In a rational value, we want to examine whether the value is greater than 1
        ''' </summary>
        ''' <param name="RationalValue"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsGreaterThanOne(ByVal RationalValue As Rational) As Boolean
            If RationalValue Is Nothing Then RationalValue = Rational.Zero
            Dim SimplifiedRationalValue As Rational
            SimplifiedRationalValue = Simplify(RationalValue)
            If SimplifiedRationalValue.Numerator - SimplifiedRationalValue.Denominator > 0 Then
                Return True
            End If

            Return False


        End Function
        ''' <summary>
        ''' In a rational value, we want to examine whether the value is equivalent to 1
        ''' </summary>
        ''' <param name="RationalValue"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsOne(ByVal RationalValue As Rational) As Boolean
            If RationalValue Is Nothing Then RationalValue = Rational.Zero
            Dim SimplifiedRationalValue As Rational
            SimplifiedRationalValue = Simplify(RationalValue)

            If SimplifiedRationalValue.Numerator - SimplifiedRationalValue.Denominator = 0 Then
                Return True
            End If
            Return False

        End Function
        ''' <summary>
        ''' This method will test where one rational value is less than the other rational value.
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsLess(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Boolean
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero
            Dim Difference As Rational


            Difference = Rational.Subtract(RationalValue1, RationalValue2)

            If Rational.IsNegative(Difference) Then
                Return (True)
            End If

            Return (False)
        End Function

        ''' <summary>
        ''' This method will test where one rational value is greater than the other rational value.
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsGreater(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Boolean
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero
            Dim Difference As Rational


            ' RationalValue2 minus RationalValue1 is negative only when RationalValue1 is the
            ' greater one.
            Difference = Rational.Subtract(RationalValue2, RationalValue1)

            If Rational.IsNegative(Difference) Then
                Return (True)
            End If

            Return (False)
        End Function
        ''' <summary>
        ''' This method will check whether the rational values have equal values.
        ''' </summary>
        ''' <param name="RationalValue1"></param>
        ''' <param name="RationalValue2"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsEqual(ByVal RationalValue1 As Rational, ByVal RationalValue2 As Rational) As Boolean
            If RationalValue1 Is Nothing Then RationalValue1 = Rational.Zero
            If RationalValue2 Is Nothing Then RationalValue2 = Rational.Zero
            Dim Difference As Rational


            ' The comparison is by value after reduction, so 2/4 equals 1/2.
            Difference = Rational.Subtract(RationalValue1, RationalValue2)

            If Rational.IsZero(Difference) Then
                Return (True)
            End If

            Return (False)
        End Function

        ''' <summary>
        ''' This method is intended for me to change the value of a rational value  into string value
        ''' </summary>
        ''' <param name="RationalValue"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ToStrings(ByVal RationalValue As Rational) As String
            ' IsZero already treats Nothing as zero, so a Nothing argument is caught by the first
            ' test. ToRational reads "TIDAK ADA" back as zero. "SEMUANYA" and "UNTUK DIBAGI LAGI"
            ' contain no slash, so ToRational also turns them into zero.
            If Rational.IsZero(RationalValue) = True OrElse RationalValue Is Nothing Then
                Return "TIDAK ADA"
            End If
            If Rational.IsOne(RationalValue) = True Then
                Return "SEMUANYA"
            End If
            ' This tests the raw fields, so only exactly -1/1 gets this text. A value such as -2/2
            ' prints as a fraction.
            If RationalValue.Numerator = -1 AndAlso RationalValue.Denominator = 1 Then
                Return "UNTUK DIBAGI LAGI"
            End If
            ' The fraction is printed as stored, not reduced, so 2/4 prints as "2/4".
            Return (RationalValue.Numerator & "/" & RationalValue.Denominator)

        End Function
        ''' <summary>
        ''' This method is intended for me to change a string value into a rational value
        ''' </summary>
        ''' <param name="RationalString"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ToRational(ByVal RationalString As String) As Rational
            'jika rationalstring bukan format fraksi, maka ambil nilai TIDAKADA
            If RationalString.ToUpper() = "TIDAK ADA" OrElse RationalString = "" OrElse (RationalString.Contains("/")) = False Then
                Return Rational.Zero
            End If


            ' Text without a slash, including a plain whole number such as "3", was already mapped
            ' to zero above.
            Dim ListData() As String
            ListData = Split(RationalString, "/")
            Dim X As Rational
            X = New Rational(CInt(ListData(0)), CInt(ListData(1)))

            ' A negative denominator is moved onto the numerator, so "1/-2" is stored as -1/2. The
            ' fraction is not reduced.
            If (X.Denominator < 0) Then
                X.Numerator = 0 - X.Numerator
                X.Denominator = 0 - X.Denominator
            End If
            Return (X)

        End Function

#End Region


        Public Shared Function Multiply(ByVal RationalValue As Rational, ByVal Value2 As Decimal, Optional ByVal IsRounded As Boolean = True) As Decimal
            Multiply = New Decimal
            If IsRounded = True Then
                ' Decimal.Round without a mode rounds midpoints to even, so 0.125 becomes 0.12.
                ' Example: 1/3 of 100000 gives 33333.33. This overload has no Nothing-to-zero
                ' replacement, so RationalValue must be set.
                Multiply = Decimal.Round(((Decimal.Divide(RationalValue.Numerator * (Value2), RationalValue.Denominator))), 2)
            Else
                Multiply = ((Decimal.Divide(RationalValue.Numerator * (Value2), RationalValue.Denominator)))
            End If

        End Function

        Public Shared Function Multiply(ByVal RationalValue As String, ByVal Value2 As Decimal, Optional ByVal IsRounded As Boolean = True) As Decimal
            Dim ListData() As String
            ' The text must be in "a/b" form; without a slash there is no second part to read.
            ListData = Split(RationalValue, "/")
            Multiply = New Decimal
            If IsRounded = True Then

                ' This overload computes in Double before converting, and the Decimal(Double)
                ' constructor keeps at most 15 significant digits. Large amounts can therefore
                ' differ in the last places from the Rational overload. CDbl reads the parts
                ' according to the current culture. Example: "1/8" of 1000 gives 125.
                Multiply = Decimal.Round(New Decimal(CDbl(ListData(0)) * Convert.ToDouble(Value2) / CDbl(ListData(1))), 2)
            Else
                Multiply = New Decimal(CDbl(ListData(0)) * Convert.ToDouble(Value2) / CDbl(ListData(1)))
            End If

        End Function
    End Class

    Public Shared Sub ReleaseComObject(ByRef Reference As Object)
        Try
            ' Marshal.ReleaseComObject returns the remaining count, so looping until zero drops
            ' every reference the runtime wrapper holds. After that the object cannot be used from
            ' .NET. Errors, such as passing something that is not a COM object, are ignored.
            While System.Runtime.InteropServices.Marshal.ReleaseComObject(Reference) > 0
            End While

        Catch
        Finally
            ' Reference is ByRef, so the caller's variable is cleared even when releasing failed.
            Reference = Nothing
        End Try

    End Sub

End Class
