' Stand-in for svm_classify, the external SVM classifier that PriMieR runs once per sequence.
' Usage: svm_classify example_file model_file output_file
' Reads the model, then writes the decision value of each example line, one a line, in order.
Module SvmClassify

    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    Function Main(ByVal args() As String) As Integer
        ' Unlike svm_classify, which also takes options before the three file names, this stub
        ' reads its arguments by position, so any option shifts every file name.
        Dim model() As String = File.ReadAllLines(args(1))
        Dim header = Function(i As Integer) Double.Parse(model(i).Split("#"c)(0).Trim(), Invariant)
        Dim kernel As Integer = CInt(header(1))
        Dim threshold As Double = header(10)
        Dim supportVectors As New List(Of Tuple(Of Double, Dictionary(Of Integer, Double)))
        For Each line As String In model.Skip(11).Take(CInt(header(9)) - 1)
            Dim tokens() As String = Words(line.Split("#"c)(0))
            supportVectors.Add(Tuple.Create(Double.Parse(tokens(0), Invariant), Features(tokens)))
        Next
        Using output As New StreamWriter(args(2))
            For Each line As String In File.ReadLines(args(0))
                ' Unlike svm_classify, which ignores the text after # on an example line, this
                ' stub keeps it as tokens, and a token without a colon then fails in Features.
                Dim tokens() As String = Words(line)
                If tokens.Length = 0 Then Continue For
                Dim example As Dictionary(Of Integer, Double) = Features(tokens)
                Dim sum As Double = 0
                For Each sv In supportVectors
                    sum += sv.Item1 * KernelValue(kernel, header, sv.Item2, example)
                Next
                output.WriteLine((sum - threshold).ToString(Invariant))
            Next
        End Using
        Return 0
    End Function

    Private Function Words(ByVal line As String) As String()
        Return line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' The index:value pairs after the first token (a label or alpha*y).
    Private Function Features(ByVal tokens() As String) As Dictionary(Of Integer, Double)
        Dim result As New Dictionary(Of Integer, Double)
        For Each pair As String In tokens.Skip(1)
            Dim parts() As String = pair.Split(":"c)
            result(Integer.Parse(parts(0), Invariant)) = Double.Parse(parts(1), Invariant)
        Next
        Return result
    End Function

    Private Function Dot(ByVal a As Dictionary(Of Integer, Double), ByVal b As Dictionary(Of Integer, Double)) As Double
        Dim sum As Double = 0
        For Each pair In a
            Dim value As Double
            If b.TryGetValue(pair.Key, value) Then sum += pair.Value * value
        Next
        Return sum
    End Function

    ' header(2) is the degree d, header(3) gamma, header(4) the coefficient s, header(5) the constant r.
    Private Function KernelValue(ByVal kernel As Integer, ByVal header As Func(Of Integer, Double), ByVal sv As Dictionary(Of Integer, Double), ByVal x As Dictionary(Of Integer, Double)) As Double
        Select Case kernel
            Case 0
                Return Dot(sv, x)
            Case 1
                Return Math.Pow(header(4) * Dot(sv, x) + header(5), header(2))
            Case 2
                Return Math.Exp(-header(3) * (Dot(sv, sv) - 2 * Dot(sv, x) + Dot(x, x)))
            Case 3
                Return Math.Tanh(header(4) * Dot(sv, x) + header(5))
            Case Else
                Throw New NotSupportedException("kernel type " & kernel & " is not supported")
        End Select
    End Function
End Module
