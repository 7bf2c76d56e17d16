''' <summary>
''' Fits a least-squares polynomial and measures the fit. Linear builds the normal equations from
''' 1-based sample arrays and solves them with the Gaussian elimination in JieFangCheng1. It leaves
''' the coefficients in the shared linearA array, constant term first. Sum_Power evaluates such a
''' coefficient array at a point, and Lin_Error uses it to find the largest residual over the
''' samples. min_index_check finds the entry of a buffer with the smallest magnitude.
''' </summary>
Module mdLinear
    ''' <summary>
    ''' Output of Linear: linearA(0) is the constant term and linearA(d) the coefficient of x^d;
    ''' entries above the fitted degree keep earlier values.
    ''' </summary>
    Public linearA(20) As Double
    ''' <summary>
    ''' pM is the degree, and samples sit at indexes 1 to UBound(pX), with index 0 ignored. Example:
    ''' points (1,2),(2,4) with pM=1 give pA={{2,3},{3,5}} and pB={6,10}, which solve to
    ''' linearA(0)=0, linearA(1)=2, that is y=2x. pM+1 must stay at most 20 because pA is fixed at
    ''' 21 by 21.
    ''' </summary>
    Public Sub Linear(ByVal pX() As Double, ByVal pY() As Double, ByVal pM As Integer)
        Dim pA(20, 20) As Double
        Dim pB() As Double
        Dim pxA() As Double
        Dim i As Integer, k As Integer, j As Integer
        Dim n As Integer

        pM = pM + 1
        n = UBound(pX)
        ReDim Preserve pB(pM)
        ReDim pxA(pM)

        ' pA(k,j) accumulates the sum of x^(k+j-2) and pB(k) the sum of x^(k-1)*y; pA(1,1), the
        ' sum of x^0, is just the sample count.
        pA(1, 1) = n
        For i = 1 To n
            pB(1) = pB(1) + pY(i)
        Next i
        For j = 2 To pM
            For i = 1 To n
                pA(1, j) = pA(1, j) + pX(i) ^ (j - 1)
            Next i
        Next j
        For k = 2 To pM
            For j = 1 To pM
                For i = 1 To n
                    pA(k, j) = pA(k, j) + pX(i) ^ (k + j - 2)
                    If j = 1 Then
                        pB(k) = pB(k) + pX(i) ^ (k - 1) * pY(i)
                    End If
                Next i
            Next j
        Next k

        JieFangCheng1(pA, pB, pxA)
        For k = 1 To pM
            linearA(k - 1) = pxA(k)
        Next
    End Sub
    ''' <summary>
    ''' Solves pA*x=pB over indexes 1 to n. For each column it moves rows with a zero there to the
    ''' bottom and scales the other rows so that entry becomes 1. It then subtracts the pivot row
    ''' from those below to clear the column, and back substitution fills pxA. A zero left on the
    ''' diagonal makes Double division give Infinity or NaN rather than throw.
    ''' </summary>
    Private Sub JieFangCheng1(ByRef pA(,) As Double, ByRef pB() As Double, ByRef pxA() As Double)
        Dim n, i, j, k, sk, tmp As Integer
        Dim t As Double
        n = UBound(pB)
        For k = 1 To n
            tmp = 0
            sk = 0
            For i = k To n
                If pA(i, k) = 0 Then
                    tmp = tmp + 1
                End If
            Next
            For i = k To n - tmp
                If pA(i, k) = 0 Then
                    sk = sk + 1
                    For j = k To n
                        t = pA(i, j)
                        pA(i, j) = pA(n - sk + 1, j)
                        pA(n - sk + 1, j) = t
                    Next
                    t = pB(i)
                    pB(i) = pB(n - sk + 1)
                    pB(n - sk + 1) = t
                End If
            Next
            For i = k To n - tmp
                ' The pivot is saved before the loop because the loop overwrites pA(i,k) with 1.
                t = pA(i, k)
                For j = k To n
                    pA(i, j) = pA(i, j) / t
                Next
                pB(i) = pB(i) / t
            Next
            For i = k + 1 To n - tmp
                For j = k To n
                    pA(i, j) = pA(i, j) - pA(k, j)
                Next
                pB(i) = pB(i) - pB(k)
            Next
        Next
        For i = 1 To n
            For j = 1 To (i - 1)
                pA(i, j) = 0
            Next
        Next
        pxA(n) = pB(n) / pA(n, n)
        For k = n - 1 To 1 Step -1

            t = 0
            For j = k + 1 To n
                t = t + pA(k, j) * pxA(j)
            Next

            pxA(k) = (pB(k) - t) / pA(k, k)
        Next

    End Sub

    ''' <summary>
    ''' power is the count of coefficients, not the degree. With power=3, coef={1,2,3} and vx=2, the
    ''' result is 1+4+12=17. power=0 underflows Byte and throws OverflowException.
    ''' </summary>
    Public Function Sum_Power(ByVal power As Byte, ByVal vx As Single, ByVal coef() As Double) As Single
        Dim sum As Single
        Dim itemp As Byte
        Dim temp As Single
        sum = 0.0
        For itemp = 0 To power - CByte(1)
            temp = coef(itemp)
            sum = CSng(sum + temp * vx ^ itemp)
        Next itemp
        Return sum
    End Function

    Public Function abs(ByVal vx As Single) As Single
        If vx >= 0 Then
            Return vx
        Else
            Return -1 * vx
        End If
    End Function

    ''' <summary>
    ''' Evaluates the polynomial at vx(1..power) and returns the signed residual with the largest
    ''' magnitude; power is both sample count and coefficient count. Example: power=2, coef={0,2},
    ''' vx={1,2}, sy={2,5} give residuals 0 and -1, so -1.
    ''' </summary>
    Public Function Lin_Error(ByVal power As Byte, ByVal vx() As Double, ByVal coef() As Double, ByVal sy() As Double) As Single

        Dim itemp As Byte
        Dim temp As Single
        Dim ttemp As Single
        Dim sum As Single
        sum = 0.0
        For itemp = 1 To power
            ttemp = CSng(vx(itemp))
            temp = CSng(Sum_Power(power, ttemp, coef) - sy(itemp))
            If abs(temp) > abs(sum) Then
                sum = temp
            End If
        Next itemp
        Return sum

    End Function

    ''' <summary>
    ''' Returns the index of the smallest-magnitude value in buff(StartIndex..buffLen) inclusive;
    ''' &lt;= lets a later tie win, so {3,-1,1} over 0 to 2 returns 2. If StartIndex exceeds buffLen
    ''' the loop never runs and 0 is returned.
    ''' </summary>
    Public Function min_index_check(ByVal buff() As Single, ByVal StartIndex As Byte, ByVal buffLen As Byte) As Byte
        Dim i, id As Byte

        Dim mini As Single
        mini = buff(StartIndex)
        For i = StartIndex To buffLen
            If abs(buff(i)) <= abs(mini) Then
                mini = buff(i)
                id = i
            End If
        Next
        Return id
    End Function

End Module
