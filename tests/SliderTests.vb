''' <summary>
''' Tests MultiSliderControl thumb moves on a 640-pixel track over 64 samples. Each test gets a
''' fresh control and disposes it afterwards.
''' </summary>
Public Class SliderTests
    Implements IDisposable

    Private ReadOnly m_Slider As New MultiSliderControl()

    Public Sub New()
        ' 640 pixels over 64 samples: 10 pixels a sample.
        m_Slider.InitSlider(0, 0, 640, New Drawing.Size(660, 20), New GraphControl(64))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Slider.Dispose()
    End Sub

    Private Sub MoveThumb(ByVal thumb As Integer, ByVal pos As Double)
        m_Slider.SelectThumb = thumb
        m_Slider.SetThumbNextPos(pos)
    End Sub

    <Fact>
    Public Sub ThumbTargetsBeyondTheTrackAreDropped()
        MoveThumb(MultiSliderControl.THUMB2_ID, 320)
        ' 700 lies past the 640-pixel track, so the move is ignored and thumb 2 stays at 320.
        MoveThumb(MultiSliderControl.THUMB2_ID, 700)
        Assert.Equal(320, m_Slider.GetThumbPos(MultiSliderControl.THUMB2_ID))
        MoveThumb(MultiSliderControl.THUMB2_ID, -5)
        Assert.Equal(0.0, m_Slider.GetThumbRealPos(MultiSliderControl.THUMB2_ID))

        ' 50 samples from 100 go up to 64: 740 lies beyond the track, and is still returned.
        Assert.Equal(740.0, m_Slider.SetNextMovePosExponentOfTwo(100, 600, 640, True))
        ' The returned position is not applied to thumb 2.
        Assert.Equal(0, m_Slider.GetThumbPos(MultiSliderControl.THUMB2_ID))
    End Sub

    <Fact>
    Public Sub SyncMoveKeepsTheGapWithinTheTrack()
        MoveThumb(MultiSliderControl.THUMB1_ID, 100)
        MoveThumb(MultiSliderControl.THUMB2_ID, 300)
        ' Both thumbs move 20 pixels and keep their 200-pixel gap.
        m_Slider.SetSyncPos(20, True)
        Assert.Equal({120.0, 320.0}, {m_Slider.GetThumbRealPos(0), m_Slider.GetThumbRealPos(1)})
        ' A move of 400 would carry thumb 2 to 720, past the track, so neither thumb moves.
        m_Slider.SetSyncPos(400, True)
        Assert.Equal({120, 320}, {m_Slider.GetThumbPos(0), m_Slider.GetThumbPos(1)})
    End Sub

    <Fact>
    Public Sub DoublingModeKeepsTheGapLeftByNormalModeMoves()
        m_Slider.SelectThumb = MultiSliderControl.THUMB2_ID
        ' The expected positions show that this wheel move leaves thumb 2 630 pixels from thumb 1.
        ' The later sync by 10 keeps that gap, ending at 10 and 640.
        m_Slider.excMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 0, 0, -240))
        m_Slider.ChangeMoveExponentOfTwo(True)
        m_Slider.SetSyncPos(10, True)
        Assert.Equal({10.0, 640.0}, {m_Slider.GetThumbRealPos(0), m_Slider.GetThumbRealPos(1)})
    End Sub

    <Fact>
    Public Sub WheelInDoublingModeStepsThumbTwoToPowersOfTwoSamples()
        MoveThumb(MultiSliderControl.THUMB1_ID, 100)
        MoveThumb(MultiSliderControl.THUMB2_ID, 300)
        m_Slider.ChangeMoveExponentOfTwo(True)
        ' 20 samples from thumb 1 step up to 32, then down to 16.
        m_Slider.excMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
        ' The gap grows from 200 to 320 pixels (32 samples), so thumb 2 is at 100 + 320 = 420.
        ' Stepping down to 16 samples gives 100 + 160 = 260.
        Assert.Equal(420.0, m_Slider.GetThumbRealPos(MultiSliderControl.THUMB2_ID))
        m_Slider.excMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
        Assert.Equal(260.0, m_Slider.GetThumbRealPos(MultiSliderControl.THUMB2_ID))
    End Sub
End Class
