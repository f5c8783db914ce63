''' <summary>
''' The graph behind the slider. Its X axis holds sampleCount samples, and the slider's track of
''' range pixels spans them. It draws nothing: no caller asks it to.
''' </summary>
Public Class GraphControl
    Inherits UserControl

    Private m_SampleCount As Integer

    Public Sub New(ByVal sampleCount As Integer)
        m_SampleCount = sampleCount
    End Sub

    ''' <summary>
    ''' The track position of the sample nearest to currentPos.
    ''' </summary>
    Public Function GetRealPosByTrackBar(ByVal startPos As Double, ByVal currentPos As Double, ByVal range As Integer) As Double
        Dim pixelsPerSample As Double = (range - startPos) / m_SampleCount
        Return startPos + Math.Round((currentPos - startPos) / pixelsPerSample) * pixelsPerSample
    End Function

    ''' <summary>
    ''' Moves the span from startRealPos to currentRealPos, counted in samples, to the next power of
    ''' two above it (plus) or below it (never under one sample), and returns its end in pixels.
    ''' </summary>
    Public Function GetNextXPosByTrackBar(ByVal startRealPos As Double, ByVal currentRealPos As Double, ByVal range As Integer, ByVal plus As Boolean) As Double
        Dim pixelsPerSample As Double = range / m_SampleCount
        Dim samples As Double = Math.Round((currentRealPos - startRealPos) / pixelsPerSample, 6)
        Dim span As Double = 1
        If plus Then
            Do While span <= samples
                span *= 2
            Loop
        Else
            Do While span * 2 < samples
                span *= 2
            Loop
        End If
        Return startRealPos + span * pixelsPerSample
    End Function
End Class
