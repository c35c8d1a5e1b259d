Module Module1
    Friend Function CalcAVAR(Dat As SamplesLists, nTau As Integer) As Double

        ' clsDataList As class for storing time series
        ' Dat.Yget(i) As measurement at instant "i", frequency noise
        ' nTau As # of samples for each group
        ' Dim J As group index
        ' Dim i As measurement index inside group
        ' Dim aUp As measurement inside group "J" 
        ' Dim aDown As measurement inside group "J+1"
        ' Dim Nrep As  "How many repetitions with averaged time (=Dat.length/nTau)

        Dim j As Integer = 0
        Dim i As Integer = 0
        ' "/" divides as Double, so Floor keeps only whole groups; trailing samples past Nrep*nTau
        ' are ignored. For 10 samples and nTau = 3, Nrep = 3 and sample 9 is unused.
        Dim Nrep As Integer = Math.Floor(Dat.Length / nTau)
        Dim aUp As Double = 0
        Dim aDown As Double = 0
        Dim accm As Double = 0

        ' Each pass compares the averages of two adjacent, non-overlapping groups, giving Nrep - 1
        ' differences. With Nrep = 1 the loop never runs and the final division is 0/0, which
        ' gives NaN.
        For j = 0 To Nrep - 2

            aUp = 0
            aDown = 0

            For i = 0 To nTau - 1
                ' aUp &  aDown averages are calculated
                aUp = aUp + Dat.Yget(nTau * j + i)
                aDown = aDown + Dat.Yget(nTau * (j + 1) + i)
            Next
            ' just to flowing window normalization
            aUp = aUp / nTau
            aDown = aDown / nTau

            'Iterative calculating of the square variance
            accm = accm + (aDown - aUp) ^ 2
            'Prevent program "Hanging up"
            Application.DoEvents()

        Next
        ' 2 from "2 standard form of variance" and 
        ' it is Normalization so -- (Nrep - 1) 
        CalcAVAR = accm / (2 * (Nrep - 1))
    End Function

    Public Class SamplesLists
        Dim _yList As New Collections.Generic.List(Of Double) ' Lista de datos Y de r.v. para realizar estadística
        Dim _xList As New Collections.Generic.List(Of Double) ' Ídem de datos X (i.e las bandas horizontales o la columna izquierda de un histograma)
        Dim _numStates As Integer           ' para impresión posterior con histograma
        Dim _widthState As Double           ' ídem( opcional, si hay X definidos todo fácil)
        Dim _IsRandomWalk As Boolean = False
        Dim _RandWalkAccumulator As Double = 0
        Friend Sub New()      ' used for Destroyable List to make some statistical sample
            _numStates = 10         ' default values for histogram plots
            _widthState = 0.1
            _IsRandomWalk = False
            _RandWalkAccumulator = 0
        End Sub

        Friend Sub New(NumStates As Integer, WidthState As Double, Optional IsRandomWalk As Boolean = False)
            ' used in some frame for static sample storing
            _numStates = NumStates         ' default values for histogram plots
            _widthState = WidthState
            _IsRandomWalk = IsRandomWalk
            _RandWalkAccumulator = 0                   ' used if IsRandomWalk is true in the Y property
        End Sub
        Friend Sub Clear()
            _yList.Clear()
            _xList.Clear()
            _RandWalkAccumulator = 0        'Used for Random walk samples, discrete or continuous used in Me.Y 
        End Sub
        ''' <summary>
        ''' Restarts the running sum from 0 while keeping the samples already stored.
        ''' </summary>
        Friend Sub ClearRandWalkAccum()
            _RandWalkAccumulator = 0
        End Sub

        Friend Property IsRandomWalk As Boolean
            Get
                Return _IsRandomWalk
            End Get
            Set(value As Boolean)
                _IsRandomWalk = value
            End Set
        End Property

        Friend WriteOnly Property Y As Double
            ' Set the value of an element without the use of an "X value as index"
            Set(value As Double)
                If _IsRandomWalk Then
                    ' Stores the running sum rather than the value. Inputs 1, 2, -1 are stored as
                    ' 1, 3, 2.
                    _RandWalkAccumulator += value
                    _yList.Add(_RandWalkAccumulator)
                Else
                    _yList.Add(value)
                End If
            End Set
        End Property

        Friend Function Yget(i As Integer) As Double
            Return _yList(i)
        End Function


        Friend Property NumStates As Integer
            Get
                Return _numStates
            End Get
            Set(value As Integer)
                _numStates = value
            End Set
        End Property

        Friend Property WidthState As Double
            Get
                Return _widthState
            End Get
            Set(value As Double)
                _widthState = value
            End Set
        End Property

        Friend Function Histogram() As System.Drawing.PointF()
            ' Make an histogram with the data inside the list and the first definition values already 
            ' given in the object creation or as public properties til the first time they are called
            Return Histogram(_numStates, _widthState)
        End Function

        Friend Function Length() As Integer
            Return _yList.Count
        End Function

        Friend Function Histogram(numBins As Integer, widthBins As Double) As System.Drawing.PointF()

            ' numBins As number of the elements in the return pointF Array, even or odd
            ' widthBins As distribution functions sampling width that will be used to quantize the values

            ' Version 2022, need to calculate Xs of the bins a priori to make it easier to add a characteristic function or PDF to the samples
            ' version 2021's handicap is that Bin perform a "First assign largest" procedure, when there is more narrower distributions than bins
            ' the higher ones get an advantage over the smaller ones .
            ' Planned that the X values on the Histogram match the center of the state or bin
            ' The output of this algorithm would be better handled using a bars plot instead of a points plot, demands less calculations.

            Dim i As Integer = 0
            Dim tL(numBins - 1) As Double
            Dim tR(numBins - 1) As Double
            Dim DBins(numBins - 1) As Double
            Dim HBin As Double = widthBins / 2.0
            Dim Histog(numBins - 1) As System.Drawing.PointF
            Dim bFound As Boolean = False

            For i = 0 To numBins - 1
                ' Centers are spaced one width apart and symmetric about 0. For 4 bins of width
                ' 0.1 they are -0.15, -0.05, 0.05, 0.15.
                DBins(i) = widthBins * (2 * i - numBins + 1) / 2.0
                tL(i) = DBins(i) - HBin
                tR(i) = DBins(i) + HBin
            Next

            For i = 0 To numBins - 1
                Histog(i).X = DBins(i)
            Next

            For k As Integer = 0 To _yList.Count - 1       ' Walks over whole list
                bFound = False
                i = 0

                While Not bFound And i < numBins
                    ' Bins are half-open [tL, tR); the first match wins. Samples outside every bin
                    ' are not counted.
                    If tL(i) <= _yList(k) And _yList(k) < tR(i) Then
                        bFound = True
                        Histog(i).Y += 1
                    Else
                        i += 1
                    End If
                End While
            Next
            Return Histog
        End Function

    End Class

    Public Class RandomNumGenerator
        Inherits System.Random
        Dim _StdDev As Double = 1         ' value of the random variable standard deviation
        Dim _numStates As Integer = 10          '  Should be odd, to create a symmetric histogram with at center with value 0
        Dim _StateWidth As Double = 1      ' width of the "bar"
        Dim HalfWidth As Double = 0.5
        'Vars needed to make a discretized Gaussian noise 
        Dim Left(_numStates - 1) As Double       ' With always an even number of values to get a symmetric distrib
        Dim Right(_numStates - 1) As Double      ' to create the bars with a constant width through the //get//set functions of the
        Dim MIDPNT(_numStates - 1) As Double     ' values of NumStates and StateWidth  aren't changed neither during runtime nor random walk.
        Friend Sub New()
            MyBase.New()
            Me.ReduceWorkLoadVariables()
        End Sub
        Friend Sub New(seed As Integer)
            MyBase.New(seed)
            Me.ReduceWorkLoadVariables()
        End Sub
        Public Sub New(seed As Integer, StdDev As Double, Optional numDiscreteStates As Integer = 21, Optional ByVal StateWidth As Double = 0.1)
            MyBase.New(seed)
            _StdDev = StdDev
            _numStates = numDiscreteStates
            _StateWidth = StateWidth
            Me.ReduceWorkLoadVariables()
        End Sub
        Friend Property StdDev As Double
            Get
                Return _StdDev
            End Get
            Set(value As Double)
                _StdDev = value
            End Set
        End Property

        Friend Property NumStates As Integer
            Get
                Return _numStates
            End Get
            Set(value As Integer)
                _numStates = value
                ' The bin tables depend on NumStates and StateWidth, so they are rebuilt on every
                ' change. StdDev does not affect them.
                Me.ReduceWorkLoadVariables()
            End Set
        End Property

        Friend Property StateWidth As Double
            Get
                Return _StateWidth
            End Get
            Set(value As Double)
                _StateWidth = value
                Me.ReduceWorkLoadVariables()
            End Set
        End Property
        Private Sub ReduceWorkLoadVariables()
            ' to prevent calculation of values in the for loop of NextNormalDiscrete, 
            ' that only needs to be calculated once for a certain numstatess and stateWidth value.
            HalfWidth = _StateWidth / 2.0
            ReDim Left(_numStates - 1)
            ReDim Right(_numStates - 1)
            ReDim MIDPNT(_numStates - 1)

            For i = 0 To _numStates - 1
                ' Centers are symmetric about 0. For 21 states of width 0.1 they run from -1.0 to
                ' 1.0, and state 10 is exactly 0. An even count puts no center at 0.
                MIDPNT(i) = _StateWidth * (2 * i - _numStates + 1) / 2.0
                Left(i) = MIDPNT(i) - HalfWidth
                Right(i) = MIDPNT(i) + HalfWidth
            Next
        End Sub
        Private Function NextUniformN1P1() As Double
            ' return U(x) with Avg = 0; U(-1, +1) as continuous distrib
            Dim U As Double = 0
            Do
                ' NextDouble returns a value in [0, 1); rejecting 0 keeps the result in the open
                ' interval (-1, +1), so ErfInv never receives -1, where its Log(0) would be
                ' -Infinity.
                U = NextDouble()
            Loop While U = 0
            ' "U="0 " also skipped the "UNLog = LOG(u) if u = 1 because the Log(1)=ln(1)=0 =>no kick
            ' translation to (-1, +1)
            U = (U - 0.5) * 2
            Return U
        End Function
        Friend Function NextNormalContinuous() As Double
            ' cover the need for the SdTDev to change randomly
            Dim y As Double = 0
            y = Me.NextUniformN1P1()            ' uniform in (-1, +1), avg = 0.0
            ' If U is uniform on (-1, +1), Sqrt(2)*ErfInv(U) is standard normal; multiplying by
            ' _StdDev sets the spread.
            y = Math.Sqrt(2.0) * _StdDev * ErfInv(y)              '; 'as specified in "Numerical Recipes in C: The Art of Scientific Computing" (2nd ed.), Cambridge University Press; p. 320.
            Return y
        End Function

        Friend Function NextUniformContinuous() As Double
            ' A uniform variable on (-1, +1) has variance 1/3, so the Sqrt(3) factor makes the
            ' standard deviation equal _StdDev.
            Return Math.Sqrt(3.0) * _StdDev * NextUniformN1P1()
        End Function

        Private Function NextUniformHalfInt() As Double 'x = {... -1.0, -0.5, 0.0, 0.5, 1.0, ...}
            ' Next(n) returns 0..n-1, and subtracting (n-1)/2 centers it. For n = 4 this gives
            ' -1.5, -0.5, 0.5, 1.5; for n = 3 it gives -1, 0, 1.
            Dim x As Double = Me.Next(_numStates) - (_numStates - 1) / 2
            Return x
        End Function

        Friend Function NextUniformDiscrete() As Double
            Return (Me.NextUniformHalfInt * _StateWidth)
        End Function

        Friend Function NextNormalDiscrete() As Double

            Dim y As Double = 0                         ' variable to store the numerator for the L and R bounds
            Dim i As Integer = 0
            Dim y_found As Boolean = False

            ' Draws that fall outside every bin are redrawn, so the output is a normal
            ' distribution truncated to the bin span. For 21 bins of width 0.1, that span is
            ' [-1.05, 1.05). A large StdDev relative to the span means many redraws.
            While Not y_found
                y = Me.NextNormalContinuous()
                i = 0
                While Not y_found And i < _numStates
                    If Left(i) <= y And y < Right(i) Then
                        y_found = True
                    Else
                        i += 1
                    End If
                End While
            End While
            ' theoric given value of the state. otherwise return y would give a discrete normal distribution but with different State width.
            Return MIDPNT(i)
        End Function

        Private Function ErfInv(x As Double) As Double   '  ErfInv({-1 <= x <= 1}
            ' Approximation given in Wikipedia https://en.wikipedia.org/wiki/Error_function#Inverse_functions
            'see also "Numerical Recipes in C: The Art of Scientific Computing" (2nd ed.), Cambridge University Press; p. 320.
            Dim sgn As Double
            Dim alpha As Double
            Dim blpha As Double
            Dim clpha As Double

            sgn = If(x < 0, -1.0, 1.0)
            ' Forms 1 - x^2 as a product. The input must satisfy |x| < 1, or Log receives zero or
            ' a negative value. For x = 0, clpha = 0 and the result is 0.
            x = (1 - x) * (1 + x)
            clpha = Math.Log(x)
            alpha = 4.33087447934768405 + 0.5 * clpha
            blpha = 6.8027210884353742 * clpha
            ' The formula works on the magnitude only; sgn restores the sign, so the function is
            ' odd.
            Return sgn * Math.Sqrt(-alpha + Math.Sqrt(alpha * alpha - blpha))
        End Function


    End Class


End Module
