Imports System.Collections.Generic
Imports System.Globalization

''' <summary>
''' Reads the spectra in the Components folder: JCAMP-DX files whose data are a compressed
''' ##XYDATA=(X++(Y..Y)) table (AFFN, SQZ, DIF and DUP forms) or an ##XYPOINTS=(XY..XY) table,
''' with XFACTOR and YFACTOR. It holds no WPF types, so the tests compile it on their own.
''' </summary>
Public Module Jcamp

    ''' <summary>Returns the (x, y) points of the file's text; none when it has no data.</summary>
    Public Function Parse(text As String) As List(Of Double())
        Dim labels As New Dictionary(Of String, String)
        Dim points As New List(Of Double())
        Dim table As String = ""
        Dim lastDif As Boolean
        For Each raw In text.Split(ControlChars.Lf)
            Dim line = raw.Split(New String() {"$$"}, StringSplitOptions.None)(0).Trim()
            If line.StartsWith("##") Then
                Dim eq = line.IndexOf("=")
                If eq < 0 Then Continue For
                Dim label = line.Substring(2, eq - 2).ToUpperInvariant().Replace(" ", "").Replace("-", "").Replace("_", "")
                labels(label) = line.Substring(eq + 1).Trim()
                table = If(label = "XYDATA" OrElse label = "XYPOINTS", label, "")
                lastDif = False
            ElseIf line <> "" And table = "XYPOINTS" Then
                Dim v = Values(line, Nothing)
                For i = 0 To v.Count - 2 Step 2
                    points.Add({v(i) * Factor(labels, "XFACTOR"), v(i + 1) * Factor(labels, "YFACTOR")})
                Next
            ElseIf line <> "" And table = "XYDATA" Then
                Dim endsInDif As Boolean
                Dim v = Values(line, endsInDif)
                Dim deltaX = (Number(labels("LASTX")) - Number(labels("FIRSTX"))) / (Number(labels("NPOINTS")) - 1)
                Dim x = v(0) * Factor(labels, "XFACTOR")
                ' After a line that ends in DIF form, the next line repeats its last Y as a check.
                Dim first = If(lastDif, 2, 1)
                For i = first To v.Count - 1
                    points.Add({x + (i - 1) * deltaX, v(i) * Factor(labels, "YFACTOR")})
                Next
                lastDif = endsInDif
            End If
        Next
        Return points
    End Function

    ''' <summary>
    ''' Maps absorbances of the file's 0.1 M solution to screen points for a cuvette of the given
    ''' Conc (0.1 / molarity): x spans the wavelengths across width, y rises from height to 0 as
    ''' the absorbance rises from 0 to maxAbsorbance.
    ''' </summary>
    Public Function ToScreen(points As List(Of Double()), conc As Double, width As Double, height As Double, maxAbsorbance As Double) As List(Of Double())
        Dim screen As New List(Of Double())
        If points.Count = 0 Then Return screen
        Dim minX = points(0)(0), maxX = points(0)(0)
        For Each p In points
            minX = Math.Min(minX, p(0))
            maxX = Math.Max(maxX, p(0))
        Next
        For Each p In points
            Dim absorbance = p(1) / conc
            screen.Add({(p(0) - minX) / Math.Max(maxX - minX, Double.Epsilon) * width, height - absorbance / maxAbsorbance * height})
        Next
        Return screen
    End Function

    Private Function Factor(labels As Dictionary(Of String, String), name As String) As Double
        Return If(labels.ContainsKey(name), Number(labels(name)), 1)
    End Function

    Private Function Number(s As String) As Double
        Return Double.Parse(s, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Decodes one data line; endsInDif tells whether its last value was a DIF.</summary>
    Private Function Values(line As String, ByRef endsInDif As Boolean) As List(Of Double)
        Dim result As New List(Of Double)
        Dim lastStep As Double
        endsInDif = False
        Dim i = 0
        While i < line.Length
            Dim c = line(i)
            Dim affn = c Like "[0-9.+-]"
            If Not (affn OrElse c Like "[@A-Ia-i%J-Rj-rS-Zs]") Then
                i += 1
                Continue While
            End If
            Dim j = i + 1
            While j < line.Length AndAlso (Char.IsDigit(line(j)) OrElse line(j) = "."c OrElse
                  (affn AndAlso (line(j) = "E"c Or line(j) = "e"c) AndAlso j + 1 < line.Length AndAlso (line(j + 1) = "+"c Or line(j + 1) = "-"c)))
                j += If(Char.IsLetter(line(j)), 2, 1)
            End While
            Dim digits = line.Substring(i + 1, j - i - 1)
            If affn Then
                result.Add(Number(c & digits))
                endsInDif = False
            ElseIf c Like "[@A-Ia-i]" Then
                result.Add(Number(Lead(c, "@ABCDEFGHI", "abcdefghi") & digits))
                endsInDif = False
            ElseIf c Like "[%J-Rj-r]" Then
                lastStep = Number(Lead(c, "%JKLMNOPQR", "jklmnopqr") & digits)
                result.Add(result(result.Count - 1) + lastStep)
                endsInDif = True
            ElseIf c Like "[S-Zs]" Then
                For k = 2 To CInt(Number(("STUVWXYZs".IndexOf(c) + 1).ToString() & digits))
                    result.Add(result(result.Count - 1) + If(endsInDif, lastStep, 0))
                Next
            End If
            i = j
        End While
        Return result
    End Function

    ''' <summary>The signed leading digit a SQZ or DIF character stands for.</summary>
    Private Function Lead(c As Char, positive As String, negative As String) As String
        Return If(positive.IndexOf(c) >= 0, positive.IndexOf(c).ToString(), "-" & (negative.IndexOf(c) + 1).ToString())
    End Function
End Module
