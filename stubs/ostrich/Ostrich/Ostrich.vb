' Stand-in for OSTRICH (Ostrich.exe), the calibration program the OSTRICH plug-in (002) runs in
' the working directory. It reads the ostIn.txt the plug-in writes (ModelExecutable, ModelSubdir,
' RandomSeed, FilePairs, Params, Observations, MaxIterations, the MathAndStats flags), and searches
' the parameters within their bounds to lower the weighted sum of squared errors
' sum((weight * (observed - simulated))^2): a bounded Levenberg-Marquardt search on finite-
' difference derivatives, whatever ProgramType names (RegressionStatistics and ModelEvaluation
' only evaluate the start values). Each evaluation fills every template with the parameter values
' (each parameter name in the template is replaced by its value), writes the model files into
' ModelSubdir, runs the model there and reads the observations: the first line holding the
' keyword (OST_NULL: the first line), Line non-empty lines further down, token number Column
' split by the token, counted as the plug-in's ObservationForm counts them (tabs as spaces, runs
' of the token as one; on the keyword line only the text after the keyword). It then writes
' OstOutput0.txt with the optimal parameter set, the residuals and, as MathAndStats asks, the
' correlations, error variance, parameter standard errors, composite scaled sensitivities and
' linear confidence intervals. Transformations (ln, log10) are honoured; the other sections of
' ostIn.txt (integer, combinatorial parameters, extra files) are not.
Imports System.IO
Imports System.Globalization

Module Ostrich
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Setting As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Pairs As New List(Of String())
    Private ReadOnly Params As New List(Of String())   ' name, start, lower, upper, txIn, txOst, txOut
    Private ReadOnly Obs As New List(Of String())      ' name, value, weight, file, keyword, line, column, token
    Private Lo(), Hi(), Weight(), Observed() As Double
    Private Runs As Integer = 0

    Function Main() As Integer
        Dim Section As String = ""
        For Each Raw As String In File.ReadAllLines("ostIn.txt")
            Dim Line As String = If(Raw.Contains("#"), Raw.Substring(0, Raw.IndexOf("#"c)), Raw).Trim
            Dim Words() As String = Line.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            If Words.Length = 0 Then Continue For
            If Words(0).StartsWith("Begin", StringComparison.OrdinalIgnoreCase) Then Section = Words(0).Substring(5).ToUpper : Continue For
            If Words(0).StartsWith("End", StringComparison.OrdinalIgnoreCase) AndAlso Words(0).Substring(3).ToUpper = Section Then Section = "" : Continue For
            Select Case Section
                Case "FILEPAIRS" : Pairs.Add(Line.Split(";"c).Select(Function(S) S.Trim).ToArray)
                Case "PARAMS" : Params.Add(Words)
                Case "OBSERVATIONS"
                    Dim Head() As String = Line.Substring(0, Line.IndexOf(";"c)).Split({" "c, vbTab(0)}, 4, StringSplitOptions.RemoveEmptyEntries)
                    Dim Tail As String = Line.Substring(Line.IndexOf(";"c) + 1)
                    Dim Rest() As String = Tail.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
                    Dim Token As String = If(Tail.Contains("'"), Tail.Substring(Tail.IndexOf("'"c) + 1, 1), " ")
                    Obs.Add({Head(0), Head(1), Head(2), Head(3).Trim, Rest(0), Rest(1), Rest(2), Token})
                Case Else : Setting(Words(0)) = If(Words.Length > 1, Words(1), "")
            End Select
        Next

        Dim Count As Integer = Params.Count
        Dim Random As New Random(CInt(Num("RandomSeed", 0) Mod Integer.MaxValue))
        Dim X(Count - 1) As Double
        ReDim Lo(Count - 1), Hi(Count - 1)
        For J As Integer = 0 To Count - 1
            Lo(J) = Search(J, Given(J, 2)) : Hi(J) = Search(J, Given(J, 3))
            X(J) = If(Params(J)(1).ToLower = "random", Lo(J) + Random.NextDouble * (Hi(J) - Lo(J)), Search(J, Given(J, 1)))
        Next
        Weight = Obs.Select(Function(O) Double.Parse(O(2), Inv)).ToArray
        Observed = Obs.Select(Function(O) Double.Parse(O(1), Inv)).ToArray

        ' Bounded Levenberg-Marquardt: solve (A + Lambda * diag A) Step = g, with A = J'W'WJ and
        ' g = J'W'W(observed - simulated); a step that lowers the objective is kept and Lambda
        ' shrinks, otherwise Lambda grows and the step is tried again.
        Dim Simulated() As Double = Evaluate(X), Objective As Double = Wsse(Simulated)
        Dim Lambda As Double = Num("InitialLambda", 10)
        Dim Iterations As Integer = If({"REGRESSIONSTATISTICS", "MODELEVALUATION"}.Contains(Setting("ProgramType").ToUpper), 0, CInt(Num("MaxIterations", 30)))
        For Iteration As Integer = 1 To Iterations
            If Objective = 0 Then Exit For
            Dim Jac(,) As Double = Jacobian(X, Simulated)
            Dim A(,) As Double = Normal(Jac), G(Count - 1) As Double
            For J As Integer = 0 To Count - 1
                For I As Integer = 0 To Obs.Count - 1
                    G(J) += Jac(I, J) * Weight(I) * Weight(I) * (Observed(I) - Simulated(I))
                Next
            Next
            Dim Reduction As Double = -1
            For Attempt As Integer = 1 To CInt(Num("MaxLambdas", 10))
                Dim Damped(,) As Double = CType(A.Clone, Double(,))
                For J As Integer = 0 To Count - 1
                    Damped(J, J) += Lambda * (A(J, J) + 1.0E-12)
                Next
                Dim Inverse(,) As Double = Invert(Damped), Trial(Count - 1) As Double
                For J As Integer = 0 To Count - 1
                    For K As Integer = 0 To Count - 1
                        Trial(J) += Inverse(J, K) * G(K)
                    Next
                    Trial(J) = Math.Max(Lo(J), Math.Min(Hi(J), X(J) + Trial(J)))
                Next
                Dim TrialSimulated() As Double = Evaluate(Trial), TrialObjective As Double = Wsse(TrialSimulated)
                If TrialObjective < Objective Then
                    Reduction = (Objective - TrialObjective) / Objective
                    X = Trial : Simulated = TrialSimulated : Objective = TrialObjective : Lambda /= 10
                    Exit For
                End If
                Lambda *= 10
            Next
            Console.WriteLine("Iteration " & Iteration & ": objective " & Objective.ToString("G8", Inv))
            If Reduction < Num("AlgorithmConvergenceValue", Num("ConvergenceVal", 0.0001)) Then Exit For
        Next
        Report(X, Simulated, Objective)
        ' The statistics moved the parameters; the model files are left holding the optimal set.
        Evaluate(X)
        Return 0
    End Function

    ''' <summary>A setting from ostIn.txt as a number, or Fallback.</summary>
    Private Function Num(ByVal Key As String, ByVal Fallback As Double) As Double
        Dim Value As Double
        Return If(Setting.ContainsKey(Key) AndAlso Double.TryParse(Setting(Key), NumberStyles.Float, Inv, Value), Value, Fallback)
    End Function

    ' A value as ostIn.txt gives it (in the txIn form) to the search form (txOst), and back.
    Private Function Given(ByVal J As Integer, ByVal Field As Integer) As Double
        Return Untransform(Params(J)(4), Double.Parse(Params(J)(Field), Inv))
    End Function
    Private Function Search(ByVal J As Integer, ByVal Value As Double) As Double
        Return Transform(Params(J)(5), Value)
    End Function
    Private Function Transform(ByVal Kind As String, ByVal Value As Double) As Double
        Select Case Kind.ToLower
            Case "ln" : Return Math.Log(Value)
            Case "log10" : Return Math.Log10(Value)
            Case Else : Return Value
        End Select
    End Function
    Private Function Untransform(ByVal Kind As String, ByVal Value As Double) As Double
        Select Case Kind.ToLower
            Case "ln" : Return Math.Exp(Value)
            Case "log10" : Return Math.Pow(10, Value)
            Case Else : Return Value
        End Select
    End Function
    ''' <summary>A search value in the form ostIn.txt gives (txIn).</summary>
    Private Function Shown(ByVal J As Integer, ByVal Value As Double) As Double
        Return Transform(Params(J)(4), Untransform(Params(J)(5), Value))
    End Function

    ''' <summary>Fills the templates, runs the model in ModelSubdir, reads the observations.</summary>
    Private Function Evaluate(ByVal X() As Double) As Double()
        Dim Subdir As String = If(Setting.ContainsKey("ModelSubdir"), Setting("ModelSubdir"), ".")
        Directory.CreateDirectory(Subdir)
        Dim Order = Enumerable.Range(0, Params.Count).OrderByDescending(Function(J) Params(J)(0).Length).ToList
        For Each Pair As String() In Pairs
            Dim Text As String = File.ReadAllText(Pair(0))
            For Each J As Integer In Order
                Text = Text.Replace(Params(J)(0), Transform(Params(J)(6), Untransform(Params(J)(5), X(J))).ToString("G10", Inv))
            Next
            File.WriteAllText(Path.Combine(Subdir, Pair(1)), Text)
        Next
        Using Model As New Process
            Model.StartInfo = New ProcessStartInfo(Path.GetFullPath(Setting("ModelExecutable"))) With {.WorkingDirectory = Subdir, .UseShellExecute = False}
            Model.Start()
            Model.WaitForExit()
        End Using
        Runs += 1
        Return Obs.Select(Function(O) Extract(Path.Combine(Subdir, O(3)), O)).ToArray
    End Function

    Private Function Extract(ByVal FileName As String, ByVal O() As String) As Double
        Dim Token As Char = O(7)(0)
        Dim Lines As New List(Of String)
        For Each Raw As String In File.ReadAllLines(FileName)
            Dim Line As String = ""
            For Each C As Char In Raw.Replace(vbTab, " ")
                If C <> Token OrElse (Line.Length > 0 AndAlso Line(Line.Length - 1) <> Token) Then Line &= C
            Next
            If Line.Length > 0 Then Lines.Add(Line)
        Next
        Dim Start As Integer = If(O(4) = "OST_NULL", 0, Lines.FindIndex(Function(L) L.Contains(O(4))))
        If Start < 0 Then Throw New Exception("Keyword " & O(4) & " not found in " & FileName)
        Dim Text As String = Lines(Start + CInt(O(5)))
        If CInt(O(5)) = 0 AndAlso O(4) <> "OST_NULL" Then Text = Text.Substring(Text.IndexOf(O(4)) + O(4).Length)
        Return Double.Parse(Text.Split(Token)(CInt(O(6)) - 1).Trim, NumberStyles.Float, Inv)
    End Function

    Private Function Wsse(ByVal Simulated() As Double) As Double
        Return Enumerable.Range(0, Simulated.Length).Sum(Function(I) (Weight(I) * (Observed(I) - Simulated(I))) ^ 2)
    End Function

    ''' <summary>Forward differences, the step by DiffIncType and DiffIncrement.</summary>
    Private Function Jacobian(ByVal X() As Double, ByVal Simulated() As Double) As Double(,)
        Dim Result(Obs.Count - 1, X.Length - 1) As Double
        For J As Integer = 0 To X.Length - 1
            Dim Increment As Double = Num("DiffIncrement", 0.01)
            Dim H As Double
            Select Case If(Setting.ContainsKey("DiffIncType"), Setting("DiffIncType").ToLower, "")
                Case "absolute" : H = Increment
                Case "range-relative" : H = Increment * (Hi(J) - Lo(J))
                Case Else : H = If(X(J) <> 0, Increment * Math.Abs(X(J)), Increment * (Hi(J) - Lo(J)))
            End Select
            If X(J) + H > Hi(J) Then H = -H
            Dim Moved() As Double = CType(X.Clone, Double())
            Moved(J) += H
            Dim Changed() As Double = Evaluate(Moved)
            For I As Integer = 0 To Obs.Count - 1
                Result(I, J) = (Changed(I) - Simulated(I)) / H
            Next
        Next
        Return Result
    End Function

    ''' <summary>J'W'WJ.</summary>
    Private Function Normal(ByVal Jac(,) As Double) As Double(,)
        Dim Count As Integer = Jac.GetLength(1), Result(Count - 1, Count - 1) As Double
        For J As Integer = 0 To Count - 1
            For K As Integer = 0 To Count - 1
                For I As Integer = 0 To Obs.Count - 1
                    Result(J, K) += Jac(I, J) * Jac(I, K) * Weight(I) * Weight(I)
                Next
            Next
        Next
        Return Result
    End Function

    ''' <summary>Gauss-Jordan with partial pivoting.</summary>
    Private Function Invert(ByVal M(,) As Double) As Double(,)
        Dim N As Integer = M.GetLength(0), A(,) As Double = CType(M.Clone, Double(,)), R(N - 1, N - 1) As Double
        For I As Integer = 0 To N - 1 : R(I, I) = 1 : Next
        For C As Integer = 0 To N - 1
            Dim P As Integer = C
            For I As Integer = C + 1 To N - 1
                If Math.Abs(A(I, C)) > Math.Abs(A(P, C)) Then P = I
            Next
            For K As Integer = 0 To N - 1
                Dim T As Double = A(C, K) : A(C, K) = A(P, K) : A(P, K) = T
                T = R(C, K) : R(C, K) = R(P, K) : R(P, K) = T
            Next
            Dim D As Double = A(C, C)
            For K As Integer = 0 To N - 1 : A(C, K) /= D : R(C, K) /= D : Next
            For I As Integer = 0 To N - 1
                If I = C Then Continue For
                Dim F As Double = A(I, C)
                For K As Integer = 0 To N - 1 : A(I, K) -= F * A(C, K) : R(I, K) -= F * R(C, K) : Next
            Next
        Next
        Return R
    End Function

    Private Function Correlation(ByVal A() As Double, ByVal B() As Double) As Double
        Dim MA As Double = A.Average, MB As Double = B.Average
        Dim SAB As Double = 0, SAA As Double = 0, SBB As Double = 0
        For I As Integer = 0 To A.Length - 1
            SAB += (A(I) - MA) * (B(I) - MB) : SAA += (A(I) - MA) ^ 2 : SBB += (B(I) - MB) ^ 2
        Next
        Return SAB / Math.Sqrt(SAA * SBB)
    End Function

    ''' <summary>Student's t value T with P(|t| &lt; T) = Level for Freedom (a whole number) degrees
    ''' of freedom: bisection on the closed form of Abramowitz-Stegun 26.7.3 and 26.7.4.</summary>
    Private Function TValue(ByVal Level As Double, ByVal Freedom As Integer) As Double
        Dim Low As Double = 0, High As Double = 1000000.0
        For Step_ As Integer = 1 To 200
            Dim T As Double = (Low + High) / 2, Theta As Double = Math.Atan(T / Math.Sqrt(Freedom))
            Dim C As Double = Math.Cos(Theta), Term As Double = If(Freedom Mod 2 = 0, 1, C), Sum As Double = 0
            For K As Integer = If(Freedom Mod 2 = 0, 2, 3) To Freedom Step 2
                Sum += Term : Term *= C * C * (K - 1) / K
            Next
            Dim A As Double = If(Freedom Mod 2 = 0, Math.Sin(Theta) * Sum, 2 / Math.PI * (Theta + Math.Sin(Theta) * Sum))
            If A < Level Then Low = T Else High = T
        Next
        Return (Low + High) / 2
    End Function

    Private Sub Report(ByVal X() As Double, ByVal Simulated() As Double, ByVal Objective As Double)
        Dim F = Function(V As Double) V.ToString("G10", Inv)
        Dim N As Integer = Obs.Count, Count As Integer = X.Length
        Dim Out As New List(Of String) From {
            "OSTRICH stand-in (stubs/ostrich): " & Setting("ProgramType") & " run as a bounded Levenberg-Marquardt search, " & Runs & " model runs", "",
            "Optimal Parameter Set", "Objective Function : " & F(Objective)}
        For J As Integer = 0 To Count - 1 : Out.Add(Params(J)(0) & " : " & F(Shown(J, X(J)))) : Next
        Out.AddRange({"", "Observation Residuals"})
        For I As Integer = 0 To N - 1
            Out.Add(Obs(I)(0) & "  " & F(Observed(I)) & "  " & F(Simulated(I)) & "  " & F(Weight(I) * (Observed(I) - Simulated(I))))
        Next
        If Setting.ContainsKey("CorrCoeff") AndAlso N > 1 Then
            Dim WObs() As Double = Enumerable.Range(0, N).Select(Function(I) Weight(I) * Observed(I)).ToArray
            Dim WSim() As Double = Enumerable.Range(0, N).Select(Function(I) Weight(I) * Simulated(I)).ToArray
            Dim Ry As Double = Correlation(Observed, Simulated), Rw As Double = Correlation(WObs, WSim)
            Out.AddRange({"", "Correlation Between Raw Measured and Simulated Observations (no weighting)", "Ry : " & F(Ry), "Ry-squared : " & F(Ry * Ry),
                          "", "Correlation Between Weighted Measured and Weighted Simulated Observations", "Rw : " & F(Rw), "Rw-squared : " & F(Rw * Rw)})
        End If
        If N <= Count OrElse Count = 0 Then File.WriteAllLines("OstOutput0.txt", Out) : Return
        Dim Variance As Double = Objective / (N - Count)
        Dim Jac(,) As Double = Jacobian(X, Simulated), Covariance(,) As Double = Invert(Normal(Jac))
        Dim StdErr() As Double = Enumerable.Range(0, Count).Select(Function(J) Math.Sqrt(Variance * Covariance(J, J))).ToArray
        If Setting.ContainsKey("StdErr") Then
            Out.AddRange({"", "Error Variance and Standard Error of the Regression", "s^2 : " & F(Variance), "s : " & F(Math.Sqrt(Variance)), "", "Parameter Standard Error"})
            For J As Integer = 0 To Count - 1 : Out.Add(Params(J)(0) & " : " & F(StdErr(J))) : Next
        End If
        If Setting.ContainsKey("Sensitivity") Then
            Out.AddRange({"", "Composite Scaled Sensitivities"})
            For J As Integer = 0 To Count - 1
                Dim Sum As Double = 0
                For I As Integer = 0 To N - 1 : Sum += (Jac(I, J) * X(J) * Weight(I)) ^ 2 : Next
                Out.Add(Params(J)(0) & " : " & F(Math.Sqrt(Sum / N)))
            Next
        End If
        If Setting.ContainsKey("Confidence") Then
            Dim Pct As Double = Num("CI_Pct", 95)
            Dim T As Double = TValue(Pct / 100, N - Count)
            Out.AddRange({"", "Linear Confidence Intervals (" & Pct.ToString("0.00", Inv) & "%)"})
            For J As Integer = 0 To Count - 1
                Out.Add(Params(J)(0) & "  " & F(Shown(J, X(J) - T * StdErr(J))) & "  " & F(Shown(J, X(J) + T * StdErr(J))))
            Next
        End If
        File.WriteAllLines("OstOutput0.txt", Out)
    End Sub
End Module
