Option Explicit

Module WaveMath
    Public Class Histogram

        Public Shared Function HistogramMono(ByRef arr1(,) As Single) As Single(,)

            'Create a Histogram with 0-255 bins for a monochrome image

            'Returned is an array with dimensions 3xN
            'Index 0 contains the lower edge of each bin
            'Index 1 contains number of pixel values in given bin
            'Index 2 is not used


            On Error GoTo ErrHandler


            'Dimension Variables
            Dim loc As Single
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single
            Dim tarr(,) As Single
            Dim i As Integer
            Dim j As Integer
            Dim numb As Single
            Dim Max As Single, Min As Single, range As Single
            Dim binNum As Single
            Dim binLoc As Single
            Dim BinS As Integer
            Dim numRows As Integer


            'Define variables for bin sorting
            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ' 256 bins; binNum is the bin width in input units, e.g. Min = 0 and Max = 512 give a
            ' width of 2 and edges 0, 2, 4, ...
            numb = 256
            BinS = numb
            numRows = 2

            'Find the Max and Min
            Max = WaveStats.MaxOf(arr1, loc)
            Min = WaveStats.MinOf(arr1, loc)
            range = Max - Min

            'Change size of the bins based on Max and Min
            binNum = range / numb

            ' This array is replaced by the one DiffCOf returns.
            ReDim tarr(Nx, Ny)

            'Create a difference array
            tarr = ArrayMath.DiffCOf(arr1, Min)
            Max = Max - Min

            ' If every value is equal, Max is 0 here. Skipping the divide avoids DivCOf's
            ' divide-by-zero message, and all values fall into bin 0.
            If Max > 0 Then
                'Scale the array
                tarr = ArrayMath.DivCOf(tarr, Max)
            End If

            'Multiply the scaled array by the number of bins
            'Now each value of the array will correspond to its bin number
            tarr = ArrayMath.ProdCOf(tarr, numb)

            'Now it still must be sorted, this array will contain the bin edge and the number of occurences in this bin
            'It will take the form (2, numb).
            ReDim rarr(2, numb)

            'Initialize the indexes array
            For i = 0 To numb - 1
                rarr(0, i) = (Min + binNum * i)
                rarr(1, i) = 0
            Next


            'Sort the numbers in the array into a bin
            For j = 0 To Ny - 1
                'Check to see if the value is too large
                If Math.Round(tarr(1, j)) > 255 Then
                    ' After scaling, the original maximum maps to exactly 256, so this clamp puts
                    ' it in the top bin 255 along with any value that rounds above 255.
                    tarr(1, j) = 255
                End If
                'Check to see if the value is too small
                If Math.Round(tarr(1, j)) < 0 Then
                    tarr(1, j) = 0
                End If
                'Increment the correct bin location
                binLoc = Math.Floor(tarr(1, j))
                ' Only row 1 is binned; binLoc is a whole number from 0 to 255, so each bin holds the
                ' values from its lower edge up to the next edge.
                rarr(1, binLoc) = rarr(1, binLoc) + 1
            Next

            HistogramMono = rarr

            ' On any error the message is shown and the function returns Nothing, since its result
            ' is only set above.
            Exit Function
            ' Error related jump
ErrHandler:
            MsgBox("Error in calculating Histogram", MsgBoxStyle.Exclamation)
            Exit Function
        End Function

    End Class

    Public Class Regression

        Public Shared Function RegressFit(ByRef targ(,) As Single, ByRef cont(,) As Single, ByRef status As String) As Single(,)

            'Perform a linear regression subtraction of the wavelength
            'of the target array (targ) and the controlled array (cont).

            'Both arrays should be of dimensions NxM where
            '   index 0 corresponds to the X values
            '   index 1 corresponds to the Y values

            'Target array is the one that will be used to scale other arrays
            'when doing comparisons or subtractions.  It is Y(x) = bx+a
            'In this function we are trying to solve for d and c of Y(x) = d*Y(x)+c

            'The slope of the regression curve
            Dim Slope As Single
            Dim b As Single

            Dim tarr(1, 1) As Single        'The temporary function array for returning

            Dim N As Integer
            Dim sumx, sumy, sumy2, sumxy As Single  'Sums of X, Y, Y^2 and XY
            Dim i As Integer
            Dim Nx As Single

            Dim Nxp As Integer              'Upper bound of the first dimension
            Dim Nyp As Integer

            ' Set first so that the early exits return a 2x2 array of zeros.
            RegressFit = tarr

            'Determine the size of the arrays
            On Error GoTo ErrHandlerDimArray
            Nxp = UBound(targ, 1) : Nyp = UBound(targ, 2)
            Dim Nxc, Nyc As Integer
            Nxc = UBound(cont, 1) : Nyc = UBound(cont, 2)

            ' N is the upper bound of the second dimension; the sums use indices 0 to N - 1, which
            ' is N points.
            N = Nyp

            ' Determine if comparing identical sized waves
            If Nxp <> Nxc Or Nyp <> Nyc Then
                MsgBox("Error in Regression Fit.  Data sets are not the same size.", MsgBoxStyle.Exclamation, "ScopeComm Error")
                Exit Function
            End If

            ReDim tarr(Nxp, Nyp)   'Dimension the array

            'Loop through to find x, y, y^2, and xy
            For i = 0 To Nyp - 1
                sumx = sumx + cont(1, i)
                sumy = sumy + targ(1, i)
                sumy2 = sumy2 + targ(1, i) * targ(1, i)
                sumxy = sumxy + targ(1, i) * cont(1, i)
            Next i
            Nx = sumy

            'Calculate the average values and linear fit
            sumx = sumx / N
            sumy = sumy / N

            'find d
            b = (sumx * sumy2 - sumy * sumxy) / (sumy2 - N * sumy * sumy)
            'Find c
            Slope = (sumxy - N * sumy * sumx) / (sumy2 - N * sumy * sumy)

            ' status reports b as a and Slope as b, in the form y = bx + a.
            status = "Regression fit using y = bx + a. a:= " & b & " b:= " & Slope

            For i = 0 To Nyp - 1
                tarr(0, i) = targ(0, i)
                ' Row 0 keeps targ's X values; row 1 is targ scaled onto cont.
                tarr(1, i) = Slope * targ(1, i) + b
            Next i

            ' The denominator sumy2 - N * mean^2 is 0 when every targ Y is the same; targ is then
            ' returned unchanged.
            If sumy2 - N * sumy * sumy > 0 Then
                RegressFit = tarr
            Else
                RegressFit = targ
                MsgBox("Regression fit could not be performed.")
            End If

            Exit Function
' A failure after the assignment above leaves the 2x2 zero array as the result.
ErrHandlerDimArray:
            MsgBox("Error calculating the Regression Fit.", MsgBoxStyle.Exclamation, "ScopeComm Error")
            Exit Function
        End Function

        ''' <summary>
        ''' Unlike RegressFit this is not Shared. It fits only the window from start to start +
        ''' endt, with cont shifted by shift X units.
        ''' </summary>
        Public Function RegressFitOrig(ByRef targ(,) As Single, ByRef cont(,) As Single, ByRef start As Single, ByRef endt As Single, ByRef shift As Single) As Single(,)
            'Perform a linear regression subtraction of the wavelength
            'of the target array (targ) and the containment array (cont).

            'Both arrays should be of dimensions NxM where
            '   index 0 corresponds to the X values
            '   index 1 corresponds to the Y values

            'The slope of the regression curve
            Dim Slope As Single
            Dim b As Single
            Dim pp As Single
            Dim tarr(1, 1) As Single        'The temporary function array for returning

            Dim sumx, sumy, sumy2, sumxy As Single  'Sums of X, Y, Y^2 and XY
            Dim Na As Single
            Dim i, Nx As Integer
            Dim Nxp As Integer              'Upper bound of the first dimension
            Dim Nyp As Integer
            Dim endb As Integer

            Dim xmatch0, shiftpos As Integer

            RegressFitOrig = tarr

            'Determine the size of the arrays
            On Error GoTo ErrHandlerDimArray
            Nxp = UBound(targ, 1) : Nyp = UBound(targ, 2)
            Dim Nxc, Nyc As Integer
            Nxc = UBound(cont, 1) : Nyc = UBound(cont, 2)

            ' Determine if comparing identical sized waves
            If Nxp <> Nxc Or Nyp <> Nyc Then
                MsgBox("Error in Regression Fit.  Data sets are not the same size.", MsgBoxStyle.Exclamation, "ScopeComm Error")
                Exit Function
            End If

            ReDim tarr(Nxp, Nyp)   'Dimension the array

            ' xmatch0 is the first index whose X is at least start; it stays 0 if none is.
            For i = 0 To Nyp - 1
                pp = targ(0, i)
                If pp = 0 + start Or pp > 0 + start Then
                    xmatch0 = i
                    Exit For
                End If
            Next i

            endb = Nyp - 1

            For i = xmatch0 To Nyp - 1
                pp = targ(0, i)
                ' endt is measured from start; endb stays at Nyp - 1 if no X reaches start + endt.
                If pp = endt + start Or pp > endt + start Then
                    endb = i
                    Exit For
                End If
            Next i

            'Shift is in units of the waveform
            shiftpos = CInt(Math.Round(shift / (targ(0, 11) - targ(0, 10))))


            ' Point count of the inclusive window xmatch0 to endb.
            Nx = endb - xmatch0 + 1
            For i = xmatch0 To endb
                'Loop through to find x, y, y^2, and xy
                'This is just from Numerical Recipies
                'Shift is the number of array points to shift
                'the control in order to get the regression fit

                'This is better for shift Sum for diffdata and big waves
                sumx = sumx + cont(1, (i + shiftpos))
                sumy = sumy + targ(1, (i))
                sumy2 = sumy2 + targ(1, (i)) * targ(1, (i))
                sumxy = sumxy + targ(1, (i)) * cont(1, (i + shiftpos))
            Next i
            Na = sumy
            'Calculate the average values and linear fit
            sumx = sumx / Nx
            sumy = sumy / Nx

            'find d
            b = (sumx * sumy2 - sumy * sumxy) / (sumy2 - Nx * sumy * sumy)
            'Find c
            Slope = (sumxy - Nx * sumy * sumx) / (sumy2 - Nx * sumy * sumy)

            ' The fit is applied to the whole waveform, not just the window.
            For i = 0 To Nyp - 1
                tarr(0, i) = targ(0, i)
                tarr(1, i) = Slope * targ(1, i) + b
            Next i

            If sumy2 > 0 Then
                RegressFitOrig = tarr
            Else
                RegressFitOrig = targ
                MsgBox("Regression fit could not be performed.")
            End If


            Exit Function
ErrHandlerDimArray:
            MsgBox("Error in Regression Fit.", MsgBoxStyle.Exclamation, "ScopeComm Error")
            Exit Function
        End Function

    End Class

    Public Class Fourier

        '---------------------------------------------------------------------------------------
        ' Purpose   : Calculate magnitudes of individual frequencies
        '---------------------------------------------------------------------------------------

        Public Shared Function CalcMagnFFT(ByRef arr(,) As Single) As Single(,)
            Dim Nx As Integer
            Dim i As Integer
            Dim xs As Integer
            Dim numb As Integer
            Dim dFreq As Single
            Dim Mag2(,) As Single

            Dim cVal() As Form1.COMPLEX


            Nx = UBound(arr, 1) : xs = UBound(arr, 2)
            ' numb is 0 when there are 128 or fewer samples. No On Error is set here, so the
            ' arr(0, -1) index below then raises to the caller.
            numb = GetProcSize(xs)

            ' Row 0 holds frequency and row 1 magnitude; row 2 and column numb stay 0.
            ReDim Mag2(2, numb)
            ReDim cVal(numb)

            For i = 0 To numb - 1
                ' Takes numb samples centred on the middle of row 1, e.g. xs = 1000 gives numb =
                ' 512 and indices 244 to 755.
                cVal(i).r = arr(1, (Int(xs / 2) - numb / 2) + i)
            Next i
            cVal = DoFFT(numb, cVal, False)

            ' dFreq is the reciprocal of numb sample spacings; e.g. 512 samples spaced 1e-6 apart
            ' give 1 / 5.12e-4, about 1953.
            dFreq = 1 / (numb * (arr(0, 1) - arr(0, 0)))

            For i = 0 To numb - 1
                ' The frequency axis runs from -numb/2 * dFreq to (numb/2 - 1) * dFreq, matching
                ' the swapped order below.
                Mag2(0, i) = (i - numb / 2) * dFreq
            Next i
            For i = 0 To numb / 2 - 1
                ' The halves are swapped so zero frequency lands at index numb / 2: FFT bins 0 to
                ' numb/2 - 1 fill the upper half and bins numb/2 to numb - 1 fill the lower half.
                Mag2(1, i + numb / 2) = Math.Sqrt(Math.Pow(cVal(i).r, 2) + Math.Pow(cVal(i).i, 2))
                Mag2(1, i) = Math.Sqrt(Math.Pow(cVal(i + numb / 2).r, 2) + Math.Pow(cVal(i + numb / 2).i, 2))
            Next i

            CalcMagnFFT = Mag2

        End Function


        Public Shared Function GetProcSize(ByRef ys As Integer) As Integer
            Dim Num As Integer

            'Find the largest power of 2 below the given size
            If ys > 128 Then
                Num = 128
            End If
            If ys > 256 Then
                Num = 256
            End If
            If ys > 512 Then
                Num = 512
            End If
            If ys > 1024 Then
                Num = 1024
            End If
            If ys > 2048 Then
                Num = 2048
            End If
            If ys > 4096 Then
                Num = 4096
            End If

            GetProcSize = Num
        End Function

        Public Shared Function DoFFT(ByVal NumSamples As Integer, ByVal cIn() As Form1.COMPLEX, Optional ByVal bReverse As Boolean = False) As Form1.COMPLEX()
            'Inputs:
            '   NumSamples: data sample count. Must be a power of two and assumes data begins at
            '               cIn(1) - see below
            '   cIn(): Input array to be processed.
            '          (!!! VB arrays begin at 0, but the original code begins at 1)
            '
            '   bReverse: True: Perform inverse (Reverse) FFT;
            '           : False/omitted: Perform forward FFT.
            '
            'Notes: There is no need for a separate bit-reversal stage.
            '       no need to use log2(NumSamples)
            '       Not optimized for speed
            '       Normalizes output on reverse transform
            '
            Dim c(1) As Form1.COMPLEX

            Dim cs As Double        '2 * sin^2 of half the angle
            Dim b As Double         'Imaginary part of wlk
            Dim d As Double         'Direction flag 1 => forward transform; -1 ==> reverse transform.
            Dim e As Double         'Real part of wlk
            Dim f As Double         'Sin of wlk
            Dim g As Integer        '
            Dim h As Integer        'Counts bands/stage
            Dim i As Integer        '
            Dim j As Integer        'using temp_i, set equal to pos_j, runs to get index for cIn array
            Dim theta As Double     'Angle of the current stage
            Dim pos_i As Integer     'Runs NumBits_log2 time
            Dim pos_j As Integer     'Counts each block-group (a series of blocks which follow the same pattern)
            'Also, Doubles as a counter counting each each block-group
            Dim NumBits As Byte     'NumberOfBitsNeeded determines value of NumBits
            Dim b_re As Double      'Real part of the product
            Dim b_im As Double      'Imaginary part of the product
            Dim d_re As Double      'Stores real temp value used to rotate the twiddle factor
            Dim temp_i As Integer   'Set equal to matching pos_j index position, so cIn can use an index

            ' A size that is not a power of two returns this two-element array unchanged.
            DoFFT = c

            If Not IsPowerOfTwo(NumSamples) Then
                MsgBox("Error in procedure Fourier:" & vbNewLine & " NumSamples is " & NumSamples & ", which is not a positive integer power of two.", MsgBoxStyle.OkOnly, "Error!")
                Exit Function
            End If
            ' c holds NumSamples + 1 elements; only 0 to NumSamples - 1 are filled and
            ' transformed.
            ReDim c(NumSamples) 'Just needed to declare array
            If bReverse Then
                d = -6.283185307179586 '2 * pi
            Else
                d = 6.283185307179586
            End If
            'THE FFT PORTION BEGINS HERE:
            'From input array, cIn(), create a re-shuffled array, c(), so the final values are in order.
            'Algorithm for re-shuffled array is based on reverse binary digit mirroring.
            NumBits = NumberOfBitsNeeded(NumSamples)

            'Output array is built by running down the array and find an incrementing
            'index (temp_i) which is used as the position of where to put in the total.

            For pos_j = 0 To NumSamples - 1
                ' Bit reversal puts the input in the order the butterflies need, e.g. with
                ' NumSamples = 8 (NumBits = 3) sample 1 (001) goes to 4 (100) and sample 3 (011)
                ' goes to 6 (110).
                temp_i = ReverseBits(pos_j, NumBits)
                c(temp_i) = cIn(pos_j) 'reshuffled array, c(), but the transform not done yet
            Next
            g = 1
            h = 2
            ' Stages run with h = 2, 4, ..., NumSamples; g = h / 2 is the distance between the two
            ' inputs of each butterfly.
            While h <= NumSamples
                theta = d / h
                ' cs = 2*sin^2(theta/2) = 1 - cos(theta) and f = sin(theta) let the twiddle factor
                ' be stepped by recurrence instead of calling Sin and Cos for every butterfly.
                cs = System.Math.Sin(0.5 * theta)
                cs = 2 * cs * cs
                f = System.Math.Sin(theta)
                pos_j = 0
                While pos_j < NumSamples
                    e = 1 ' w = 1 + i*0 = (e + ib)
                    b = 0
                    'Compute c(mgn + k + m)*wlk   - see formula 6-55 of [Brigham]
                    pos_i = pos_j
                    For i = 0 To g - 1  'Single loop for each "block group" - it contains the pattern for future blocks

                        j = pos_i + g

                        b_re = e * c(j).r - b * c(j).i 'Re part of formula 6-55, c(mgn + k + m)*wlk
                        b_im = b * c(j).r + e * c(j).i 'Im part of formula 6-55, c(mgn + k + m)*wlk
                        ' Butterfly: the pair c(pos_i), c(j) becomes c(pos_i) + w*c(j) and
                        ' c(pos_i) - w*c(j). c(j) is written first because it needs the old
                        ' c(pos_i).
                        c(j).r = c(pos_i).r - b_re 'c(mgn + k) - formula 6-54     - see formula 6-55 of [Brigham]
                        c(j).i = c(pos_i).i - b_im
                        'c(mgn + k + m) - formula 6-53        - see formula 6-5 of [Brigham]
                        c(pos_i).r = c(pos_i).r + b_re
                        c(pos_i).i = c(pos_i).i + b_im
                        '
                        'Oscillated cosine and sine
                        'To go from W_N^x to W_N^(x+1), use multiplication canceling
                        d_re = (cs * e) + (f * b)
                        ' Order matters here: d_re and the new b both use the old e, so e is
                        ' updated last. Each pass rotates w = e + ib by theta, since e - cs*e -
                        ' f*b = e*cos(theta) - b*sin(theta).
                        b = b - ((cs * b) - (f * e))
                        e = e - d_re
                        pos_i = pos_i + 1
                    Next i
                    pos_j = pos_j + h
                End While
                g = h
                h = h * 2
            End While

            ' Only the inverse is scaled by 1/NumSamples. The forward result is unscaled, so a
            ' constant input of A over N samples gives A*N in bin 0.
            If bReverse Then
                ' Normalize the output
                For pos_j = 0 To NumSamples - 1
                    c(pos_j).r = c(pos_j).r / NumSamples
                    c(pos_j).i = c(pos_j).i / NumSamples
                Next
            End If

            DoFFT = c
        End Function


        Public Shared Sub FFT(ByVal NumSamples As Integer, ByVal cIn() As Form1.COMPLEX, ByRef cOut() As Form1.COMPLEX, Optional ByVal bReverse As Boolean = False)
            ' DoFFT calls next nested loop
            cOut = DoFFT(NumSamples, cIn, bReverse)
        End Sub


        Public Shared Sub FFT_InPlace(ByVal NumSamples As Integer, ByVal cIn() As Form1.COMPLEX, Optional ByVal bReverse As Boolean = False) 'bReverse defaults to False
            Dim cTemp() As Form1.COMPLEX
            ReDim cTemp(UBound(cIn))
            cTemp = DoFFT(NumSamples, cIn, bReverse)
            Array.Copy(cTemp, cIn, NumSamples)
        End Sub

        ''' <summary>
        ''' Any X not caught below keeps the default False; e.g. 12 And 11 = 1100 And 1011 = 1000,
        ''' which is not 0.
        ''' </summary>
        Public Shared Function IsPowerOfTwo(ByVal X As Integer) As Boolean
            'Inputs:
            '   X: Any integer
            '
            'Returns True if X = 2^N with N >= 1; False otherwise
            '
            If X < 2 Then          ' Trap negative, 0 and 1
                IsPowerOfTwo = False
            ElseIf (X And (X - 1)) = 0 Then
                'A power of two has a single bit set, so X And (X - 1) is 0
                IsPowerOfTwo = True
            End If

        End Function

        Public Shared Function ReverseBits(ByVal Index As Integer, ByVal NumBits As Byte) As Integer
            'Inputs:
            '   Index: Value to be bit-reversed
            '   NumBits: No. of low-order bits to be reversed
            'Returns value of Index with its low-order NumBits bits in reversed order,
            'meaning the lowest bit of Index becomes the highest of these bits in the output, etc.
            'e.g. Index = 000000101 with NumBits = 9 returns 101000000

            Dim j As Integer
            Dim i As Byte

            For i = 0 To NumBits - 1
                ' Each pass shifts j left and appends the lowest bit of Index; e.g. Index = 6
                ' (110) with NumBits = 3 gives 3 (011).
                j = (j * 2) Or (Index And 1)
                Index = Index \ 2
            Next
            ReverseBits = j
        End Function

        Public Shared Function NumberOfBitsNeeded(ByVal PowerOfTwo As Integer) As Byte
            'Returns the position of the lowest bit set in PowerOfTwo.
            'For a power of two this is the exponent, i.e. the number of bits
            'needed to index NumSamples values.

            Dim i As Byte

            For i = 0 To 31
                ' A PowerOfTwo of 0 never matches, so the result is the default 0.
                If (PowerOfTwo And Power2(i)) Then
                    'The "And" tests a single bit of the number
                    'E.g., number 2^n=8 is 1000 in binary (reading right to left)
                    NumberOfBitsNeeded = i
                    Exit Function
                End If
            Next
        End Function

        Public Shared Function Power2(ByVal i As Integer) As Integer
            Dim l_Powers(32) As Integer
            ' l_Powers is local, so the table is filled on every call.
            If l_Powers(0) = 0 Then
                l_Powers(0) = 1 ' 1
                l_Powers(1) = 2 ' 10  'Note: arranged in binary natural equence
                l_Powers(2) = 4 ' 100
                l_Powers(3) = 8 ' 1000
                l_Powers(4) = 16 ' 10000
                l_Powers(5) = 32 ' 100000
                l_Powers(6) = 64 ' 1000000
                l_Powers(7) = 128 ' 10000000
                l_Powers(8) = 256 ' 100000000 (9 bits from the right)
                l_Powers(9) = 512 ' 1000000000
                l_Powers(10) = 1024 ' (11 bits from the right)
                l_Powers(11) = 2048
                l_Powers(12) = 4096
                l_Powers(13) = 8192
                l_Powers(14) = 16384
                l_Powers(15) = 32768
                l_Powers(16) = 65536
                l_Powers(17) = 131072
                l_Powers(18) = 262144
                l_Powers(19) = 524288
                l_Powers(20) = 1048576
                l_Powers(21) = 2097152
                l_Powers(22) = 4194304
                l_Powers(23) = 8388608
                l_Powers(24) = 16777216
                l_Powers(25) = 33554432
                l_Powers(26) = 67108864
                l_Powers(27) = 134217728
                l_Powers(28) = 268435456
                l_Powers(29) = 536870912
                l_Powers(30) = 1073741824
                ' Integer.MinValue has only bit 31 set, so the single-bit And test in
                ' NumberOfBitsNeeded still works for i = 31.
                l_Powers(31) = Integer.MinValue ' Can't store as a positive Integer value.

            End If

            Power2 = l_Powers(i)
        End Function
    End Class

    ''' <summary>
    ''' Every function copies row 0 (X) from arr1 and works on row 1 only, over columns 0 to Ny - 1.
    ''' Column Ny of the result stays 0, and arr2 needs at least Ny columns.
    ''' </summary>
    Public Class ArrayMath


        '----------------------- This module contains functions to perform the four basic
        'mathematical operations on arrays
        '-----------------------


        Public Shared Function SumOf(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Single(,)

            'Sum the the two given arrays
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Sum the arrays
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) + arr2(1, i)
            Next

            SumOf = rarr

        End Function

        Public Shared Function DiffOf(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Single(,)

            'find the difference of the two given arrays
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Find the difference of the arrays
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) - arr2(1, i)
            Next

            DiffOf = rarr

        End Function

        Public Shared Function ProdOf(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Single(,)

            'find the Product of the two given arrays
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Multiply the arrays
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) * arr2(1, i)
            Next

            ProdOf = rarr

        End Function

        Public Shared Function DivOf(ByRef arr1(,) As Single, ByVal arr2(,) As Single) As Single(,)

            'find the Quotient of the two given arrays
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Dim warn As Boolean = False

            On Error GoTo ErrorHandler

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Divide the arrays
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                If arr2(1, i) = 0 Then
                    ' The message is shown once per call, however many zeros occur.
                    If Not warn Then
                        MsgBox("There was an attempt to divide by zero.  For this and future cases 0.0001 will be substituted for 0.", MsgBoxStyle.Information, "ScopeComm Message")
                        warn = True
                    End If
                    ' Arrays are reference types, so although arr2 is ByVal this 0.0001 is written
                    ' into the caller's array.
                    arr2(1, i) = 0.0001
                End If
                rarr(1, i) = arr1(1, i) / arr2(1, i)
            Next

            DivOf = rarr

            Exit Function
' After an error the message is shown and the result is Nothing.
ErrorHandler:

            MsgBox("Problem in Array Division, possibly a divide-by-zero", MsgBoxStyle.Exclamation, "ScopeComm Error")


        End Function

        Public Shared Function SumCOf(ByRef arr1(,) As Single, ByRef cons As Single) As Single(,)

            'Sum the constant above each value in the array
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Sum the array
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) + cons
            Next

            SumCOf = rarr

        End Function

        Public Shared Function DiffCOf(ByRef arr1(,) As Single, ByRef cons As Single) As Single(,)

            'Subtract a constant from the values in the array
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'subtract the constant
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) - cons
            Next

            DiffCOf = rarr

        End Function

        Public Shared Function ProdCOf(ByRef arr1(,) As Single, ByRef cons As Single) As Single(,)

            'Multiply the constant above each value
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Multiply the Constant
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) * cons
            Next

            ProdCOf = rarr

        End Function

        Public Shared Function DivCOf(ByRef arr1(,) As Single, ByRef cons As Single) As Single(,)

            'Divide the constant into each value
            Dim i As Integer
            Dim Nx As Integer
            Dim Ny As Integer
            Dim rarr(,) As Single

            'Check for Divide by zero
            On Error GoTo ErrorHandler

            ' A zero constant goes to the handler, which shows the message and returns Nothing.
            If cons = 0 Then
                GoTo ErrorHandler
            End If


            Nx = UBound(arr1, 1) : Ny = UBound(arr1, 2)
            ReDim rarr(Nx, Ny)

            'Divide the constant
            For i = 0 To Ny - 1
                rarr(0, i) = arr1(0, i)
                rarr(1, i) = arr1(1, i) / cons
            Next

            DivCOf = rarr

            Exit Function
ErrorHandler:
            MsgBox("Problem in Array Division, possibly a divide-by-zero", MsgBoxStyle.Exclamation, "ScopeComm Error")
        End Function

    End Class

    Public Class WaveStats


        '---------------------------------
        'This module will supply several functions
        'listed below, they will return important
        'waveform data

        'MeanOf
        'MaxOf
        'MinOf
        'FWHMOf
        'HillValley


        ' Returns the maximum value of a waveform and writes the
        ' location of the max in the variable maxloc

        Public Shared Function MaxOf(ByRef arr(,) As Single, ByRef maxloc As Single) As Single


            Dim i As Integer
            Dim Nx, Ny As Integer
            Dim tmax As Single
            Dim rtmax As Single

            Nx = UBound(arr, 1) : Ny = UBound(arr, 2)
            tmax = Single.MinValue

            'Check to see if several channels exist
            If Nx >= Ny Then
                For i = 0 To Nx - 1
                    If arr(i, 1) > tmax Then
                        tmax = arr(i, 1)
                        ' maxloc is the index, not the X value; strict > keeps the first of equal
                        ' maxima. If nothing is scanned the result is Single.MinValue and maxloc
                        ' is unchanged.
                        maxloc = i
                    End If
                Next
            End If

            'Check to see that only one channel is present
            If Nx < Ny Then
                For i = 0 To Ny - 1
                    If arr(1, i) > tmax Then
                        tmax = arr(1, i)
                        maxloc = i
                    End If
                Next
            End If

            rtmax = tmax
            MaxOf = rtmax

        End Function

        ' Returns the minimum value of a waveform and writes the
        ' location of the min in the variable minloc
        Public Shared Function MinOf(ByRef arr(,) As Single, ByRef minloc As Single) As Single

            Dim i As Integer
            Dim Nx, Ny As Integer
            Dim tmin As Single
            Dim rtmin As Single

            Nx = UBound(arr, 1) : Ny = UBound(arr, 2)
            tmin = Single.MaxValue


            If Nx >= Ny Then
                For i = 0 To Nx - 1
                    If arr(i, 1) < tmin Then
                        tmin = arr(i, 1)
                        ' minloc is the index of the first of equal minima; if nothing is scanned
                        ' the result is Single.MaxValue.
                        minloc = i
                    End If
                Next
            End If

            'Check to see that only one channel is present
            If Nx < Ny Then
                For i = 0 To Ny - 1
                    If arr(1, i) < tmin Then
                        tmin = arr(1, i)
                        minloc = i
                    End If
                Next
            End If


            rtmin = tmin
            MinOf = rtmin

        End Function

        ' Returns the average value over the entire range
        ' of a single array
        Public Shared Function MeanOf(ByRef arr(,) As Single, ByRef np As Integer) As Single

            Dim i As Integer
            Dim Nx, Ny As Integer
            Dim Total As Single
            Dim Mean As Single

            Nx = UBound(arr, 1) : Ny = UBound(arr, 2)

            'Determine the number of points in arr for returning
            'Also find out which way the points are taken, simply an average


            If Nx >= Ny Then
                ' np is the upper bound, which is also the number of points summed.
                np = Nx
                Total = 0
                'Total up every point in the arr array
                For i = 0 To Nx - 1
                    Total = Total + arr(i, 1)
                Next
                ' With Nx = Ny = 0 this is 0 / 0, which gives NaN for Single.
                Mean = Total / Nx
            End If

            'If only one channel is present
            If Nx < Ny Then
                np = Ny
                Total = 0
                'Total up every point in the arr array
                For i = 0 To Ny - 1
                    Total = Total + arr(1, i)
                Next
                Mean = Total / Ny
            End If

            MeanOf = Mean


        End Function

        ' Returns the width of waveform at half of its max
        Public Shared Function FWHMOf(ByRef arr(,) As Single) As Single

            Dim i As Integer

            Dim halfNeg As Single
            Dim halfPos As Single
            Dim maxloc As Integer

            Dim Min As Single
            Dim Max As Single
            Dim half As Single

            Dim Nx As Integer
            Dim Ny As Integer

            Max = Single.MinValue
            Min = Single.MaxValue
            halfNeg = 0
            halfPos = 0
            maxloc = 0
            Nx = UBound(arr, 1) : Ny = UBound(arr, 2)

            ' Check to see if several channels exist
            ' This has been left incomplete
            ' Bigger waveform dimension is taken as the time array

            On Error GoTo ErrorHandler

            For i = 0 To Nx - 1
                If arr(i, 1) > Max Then
                    Max = arr(i, 1)
                    maxloc = i
                End If
            Next

            For i = 0 To Nx - 1
                If arr(i, 1) < Min Then
                    Min = arr(i, 1)
                End If
            Next

            ' Half height is Max / 2, measured from zero rather than from Min.
            half = Max / 2
            For i = maxloc To 0 Step -1
                If arr(i, 1) < half Then
                    halfNeg = i
                    Exit For
                End If
            Next

            If i >= 0 Then
                ' Linear interpolation between samples i and i + 1: e.g. values 2 and 6 around a
                ' half of 5 give halfNeg = i + 0.75. The width is in sample indices, not X units.
                halfNeg = halfNeg + (half - arr(halfNeg, 1)) / (arr(halfNeg + 1, 1) - arr(halfNeg, 1))

                For i = maxloc To Nx - 1
                    If arr(i, 1) < half Then
                        halfPos = i
                        Exit For
                    End If
                Next

                If i <> Nx Then
                    halfPos = halfPos - 1 + (half - arr(halfPos - 1, 1)) / (arr(halfPos, 1) - arr(halfPos - 1, 1))
                    FWHMOf = halfPos - halfNeg
                    Exit Function
                End If
            End If


' Any path that does not reach Exit Function falls through here and returns 0.
ErrorHandler:
            FWHMOf = 0
        End Function

        ' Returns ratio of Hill( local max) to Valley (localMin) value
        Public Shared Function HillValley(ByRef arr(,) As Single) As Single

            Dim i As Integer
            Dim j, k As Integer
            Dim hillLoc, valleyLoc As Integer

            Dim hill As Single
            Dim valley As Single

            Dim hill1 As Single
            Dim valley1 As Single
            Dim Ratio As Single

            Dim Nx As Integer
            Dim Ny As Integer

            hill = Single.MinValue
            valley = Single.MinValue
            valley1 = Single.MaxValue

            On Error GoTo ErrorHandler

            'Find the hill locations
            Nx = UBound(arr, 1) : Ny = UBound(arr, 2)
            ' hill is the largest value in the first half and valley the largest in the second
            ' half, with hillLoc and valleyLoc their indices.
            For i = 0 To Math.Round(Nx / 2) - 1
                If arr(i, 1) > hill Then
                    hill = arr(i, 1)
                    hillLoc = i
                End If
            Next


            'Find the Valley Locations
            For i = Math.Round(Nx / 2) To Nx - 1
                If arr(i, 1) > valley Then
                    valley = arr(i, 1)
                    valleyLoc = i
                End If
            Next

            'Find the smallest number between the Hill and Valley
            For i = hillLoc To valleyLoc
                ' valley1 is the lowest value from hillLoc to valleyLoc inclusive.
                If arr(i, 1) < valley1 Then
                    valley1 = arr(i, 1)
                    j = i
                End If
            Next

            'Calculate the ratio of Hill to Valley
            If hill >= valley Then
                Ratio = hill / valley1
            End If

            ' The taller of the two peaks is divided by the lowest point between them; e.g. peaks
            ' 10 and 8 with a dip of 2 give 5. A dip of 0 gives Infinity.
            If hill < valley Then
                HillValley = valley / valley1
            Else
                HillValley = Ratio
            End If


            Exit Function
' On error the result is the default 0.
ErrorHandler:
            Exit Function

        End Function

    End Class

End Module
