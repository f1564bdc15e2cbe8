' Turns SVG markup into raster images scaled to a requested size while keeping the drawing's
' aspect ratio. The longer side is set to the target and the other side is scaled in proportion.
' Both ConvertSvgPng overloads return Nothing rather than throwing on failure. GetSvgDoc only
' parses the markup and does not catch errors.
Imports System.Drawing.Imaging
Imports FENTEDOR.ImageTools
Imports Svg

Public Module ImageToolsExtended

    ''' <summary>
    ''' In the default mode only _size.Width is used as the target. _size.Height matters only when
    ''' Mode is 1.
    ''' </summary>
    Public Function ConvertSvgPng(_Svg As String, _size As Size, Optional Mode As Integer = 0) As Image
        Try
            ' In VB, a Nothing string equals "", so both empty and Nothing markup return Nothing
            ' without parsing.
            If _Svg <> "" Then
                If Mode = 1 Then
                    Return FENTEDOR.ImageTools.Codes.ConvertSVGToPNG(_Svg, _size.Width, _size.Height)
                Else
                    Dim svgDocument As SvgDocument = SvgDocument.FromSvg(Of SvgDocument)(_Svg)
                    If svgDocument.GetDimensions().Height = svgDocument.GetDimensions().Width Then
                        Return svgDocument.Draw(_size.Width, _size.Width)
                    ElseIf svgDocument.GetDimensions().Height > svgDocument.GetDimensions().Width Then
                        Dim WidthL, HeightL, Proporcja As Double
                        ' The longer side becomes _size.Width, as for square drawings. For
                        ' example, 100x200 at 512 gives 256x512.
                        HeightL = _size.Width
                        Proporcja = _size.Width / svgDocument.GetDimensions().Height
                        WidthL = svgDocument.GetDimensions().Width * Proporcja
                        Return svgDocument.Draw(CInt(WidthL), CInt(HeightL))
                    Else
                        Dim WidthL, HeightL, Proporcja As Double
                        ' Here the drawing is wider than tall, so the width is fixed and the
                        ' height is scaled. For example, 200x100 at 512 gives 512x256.
                        WidthL = _size.Width
                        Proporcja = _size.Width / svgDocument.GetDimensions().Width
                        HeightL = svgDocument.GetDimensions().Height * Proporcja
                        Return svgDocument.Draw(CInt(WidthL), CInt(HeightL))
                    End If
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' Any parse or draw failure becomes Nothing, so callers must check the result.
            Return Nothing
        End Try
    End Function

    Public Function GetSvgDoc(img As String) As SvgDocument

        ' Unlike ConvertSvgPng, parse errors reach the caller.
        Return SvgDocument.FromSvg(Of SvgDocument)(img)

    End Function


    ''' <summary>
    ''' Konwertuje ścieżkę SVG do PNG o zadanym rozmiarze.
    ''' </summary>
    ''' <param name="_Svg">Ścieżka SVG do przekonwertowania.</param>
    ''' <param name="_size">Rozmiar do jakiego zostanie przekonwertowany rysunek.</param>
    ''' <remarks>Jeżeli wystąpi błąd zwracana jest wartość Nothing.</remarks>
    Public Function ConvertSvgPng(_Svg As String, _size As Integer) As Image
        Try
            Dim document As SvgDocument

            document = SvgDocument.FromSvg(Of SvgDocument)(_Svg)
            ' ToSize truncates to whole pixels before the squareness test, so 100.4x100.9 counts
            ' as square.
            Dim svgSize As Size = document.GetDimensions().ToSize
            If svgSize.Width <> svgSize.Height Then
                Dim WidthL, HeightL As Integer

                WidthL = svgSize.Width
                HeightL = svgSize.Height
                If WidthL > HeightL Then
                    WidthL = _size
                    ' For example, 300x150 at 64 gives height 150*64/300 = 32, so the result is
                    ' 64x32.
                    HeightL = CInt((HeightL * _size) / svgSize.Width)
                Else
                    HeightL = _size
                    WidthL = CInt((WidthL * _size) / svgSize.Height)
                End If
                Return document.Draw(WidthL, HeightL)

            Else
                Return document.Draw(_size, _size)
            End If


        Catch ex As Exception
            ' The failure is reported only to debug output.
            Debug.WriteLine(ex.Message)
            Return Nothing
        End Try
    End Function


End Module
