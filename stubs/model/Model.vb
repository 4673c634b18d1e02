' Stand-in for a model run by ParaMESH (an environment's executable, started in the working
' directory) and by OSTRICH. It reads the parameter file named by its first argument, or
' model.par in the working directory, whose lines hold "NAME = value" (fixed columns allowed),
' and writes model.out: a header line "TIME VALUE", then for TIME = 1 to 10 the line
' "TIME VALUE" with VALUE = A * TIME + B, from the parameters A and B (0 when missing).
Imports System.IO
Module Model
    Function Main(ByVal Args() As String) As Integer
        Dim Parameters As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        For Each Line As String In File.ReadAllLines(If(Args.Length > 0, Args(0), "model.par"))
            Dim Parts() As String = Line.Split("="c)
            Dim Value As Double
            If Parts.Length = 2 AndAlso Double.TryParse(Parts(1).Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Value) Then
                Parameters(Parts(0).Trim) = Value
            End If
        Next
        Dim A As Double = If(Parameters.ContainsKey("A"), Parameters("A"), 0)
        Dim B As Double = If(Parameters.ContainsKey("B"), Parameters("B"), 0)
        Using Output As New StreamWriter("model.out")
            Output.WriteLine("TIME VALUE")
            For Time As Integer = 1 To 10
                Output.WriteLine(Time.ToString & " " & (A * Time + B).ToString("0.000000", Globalization.CultureInfo.InvariantCulture))
            Next
        End Using
        Return 0
    End Function
End Module
