Option Strict Off
Option Explicit On
Module 複素数
	
	
	''' <summary>
	''' Real part of (a+jb)(c+jd); ImPROj gives the imaginary part.
	''' </summary>
	Public Function ImPRO(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
		ImPRO = a * c - b * d
	End Function
	
	Public Function ImPROj(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
		ImPROj = a * d + b * c
	End Function
	
	''' <summary>
	''' Real part of (a+jb)/(c+jd). For example, (1+j2)/(3+j4) gives 0.44 here and 0.08 from ImDIVj.
	''' c=d=0 gives no finite value.
	''' </summary>
	Public Function ImDIV(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
		ImDIV = (a * c + b * d) / (c ^ 2 + d ^ 2)
        ' ｿｩｻﾝｲﾁ
    End Function

	Public Function ImDIVj(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
		ImDIVj = (b * c - a * d) / (c ^ 2 + d ^ 2)
	End Function
	
	
	Public Function ImARG(ByRef a As Single, ByRef b As Single) As Single
		' The tiny offset avoids division by zero at a=0. True converts to -1, so a<0 shifts the
		' result by +pi when b>=0 and by -pi when b<0.
		ImARG = System.Math.Atan(b / (a + 0.00000000000000000001)) - ((a < 0) * pi) * ((b < 0) * 2 + 1)
	End Function
	
	Public Function ImAtn(ByRef b As Single, ByRef a As Single) As Single
		' a<0 adds pi for any b.
		ImAtn = System.Math.Atan(b / (a + 0.00000000000000000001)) - (a < 0) * pi
		
	End Function
End Module
