' Hosts two thumbs over a track and lets mouse wheel, drags, track clicks and arrow keys move them
' in one of two modes. In the normal mode the selected thumb moves by a given number of pixels. In
' the doubling mode, moving thumb1 shifts both thumbs together and keeps their stored gap, while
' thumb2 steps to positions supplied by the GraphControl. Every position lives in
' m_ThumbPosInfoArray as a clamped pixel value plus a real value. Each change sets
' m_TrackBarValueRefresh and repaints, and OnPaint turns that flag into one SliderValueChanged
' event. InitSlider must run first, since it sets the ranges and the GraphControl.
Option Explicit On
Option Strict On

Public Class MultiSliderControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Per-thumb state: MinPos..MaxPos is the allowed range, CurrentPos is the integer pixel offset
    ''' written to the thumb's Left, and CurrentRealPos is the fractional position used by the
    ''' doubling mode.
    ''' </summary>
    Public Structure ThumbPosInfo
        Dim MinPos As Integer
        Dim MaxPos As Integer
        Dim CurrentPos As Integer
        Dim CurrentRealPos As Double
    End Structure

    ''' <summary>
    ''' Chooses how input moves the thumbs; it is switched only through ChangeMoveExponentOfTwo.
    ''' </summary>
    Enum MoveType
        NOMAL               '通常の移動
        EXPONENTOFTWO       '単位移動が二倍になりながら移動する
    End Enum


    ''' <summary>
    ''' Used as indexes into m_ThumbPosInfoArray, so only 0 and 1 are valid thumb numbers anywhere
    ''' in this class.
    ''' </summary>
    Public Const THUMB1_ID As Integer = 0       'サムのID(着色設定画面 濃度設定に使用)
    Public Const THUMB2_ID As Integer = 1       'サムのID(着色設定画面 濃度設定に使用)

    Private thumb1Clicked As Boolean = False
    Private thumb2Clicked As Boolean = False
    ''' <summary>
    ''' Set when a press lands on the track or the control background; it keeps MouseMove nudging
    ''' while the button is held and lets MouseUp take the doubling-mode step, then MouseUp clears
    ''' it.
    ''' </summary>
    Private m_trackRectangleClicked As Boolean = False
    Private m_SelectThumb As Integer = THUMB1_ID
    ''' <summary>
    ''' Set by every change, consumed by OnPaint, so changes made between two paints raise only one
    ''' SliderValueChanged.
    ''' </summary>
    Private m_TrackBarValueRefresh As Boolean = False

    ' サムの初期X座標
    Private m_thumb1StartX As Integer = 0
    ''' <summary>
    ''' X inside the thumb where it was grabbed; drags add e.X minus this value so the grab point
    ''' stays under the cursor.
    ''' </summary>
    Private m_thumb2StartX As Integer = 0

    Private m_moveType As MoveType

    Private m_GraphControl As GraphControl


    ' サムの実座標と実座標をピクセルに変換した座標
    Private m_SyncThumbPos As Double = 0
    Private m_ThumbPosInfoArray(1) As ThumbPosInfo


    ''' <summary>
    ''' Both thumbs get the range 0..ticks, with thumb1 at the left end and thumb2 at the right end;
    ''' real positions start at zero until the doubling mode is switched on.
    ''' </summary>
    Public Sub InitSlider(ByVal LocationX As Integer, ByVal LocationY As Integer, ByVal ticks As Integer, _
                          ByVal trackBarSize As Size, ByVal GraphCtrl As GraphControl)
        With Me
            '******************
            ' コントロールの初期値設定
            '******************
            ' 位置とサイズ
            .Location = New Point(LocationX, LocationY)
            .Size = trackBarSize

            ' 背景色
            .BackColor = SystemColors.Window


            ' ダブルバッファの設定
            .DoubleBuffered = True


            .SelectThumb = THUMB1_ID

            ' The inner TrackBar is 8 pixels narrower than the control.
            .TrackBar.Size = New Size(trackBarSize.Width - 8, TrackBar.Size.Height)


            ' 左側のサム(ThumbNum=0)の位置の初期化
            m_ThumbPosInfoArray(THUMB1_ID).MinPos = 0
            m_ThumbPosInfoArray(THUMB1_ID).MaxPos = ticks
            m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = 0

            ' 右側のサム(ThumbNum=1)の位置の初期化
            m_ThumbPosInfoArray(THUMB2_ID).MinPos = 0
            m_ThumbPosInfoArray(THUMB2_ID).MaxPos = ticks
            m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = ticks

            .thumb1.Left = m_ThumbPosInfoArray(THUMB1_ID).CurrentPos
            .thumb2.Left = m_ThumbPosInfoArray(THUMB2_ID).CurrentPos

            m_GraphControl = GraphCtrl
            m_moveType = MoveType.NOMAL
        End With

    End Sub

    ''' <summary>
    ''' One wheel notch is a Delta of 120. In the doubling mode a notch gives MoveUnit 1; a Delta of
    ''' 60 gives CInt(0.5), which rounds to 0, so nothing moves. In the normal mode a notch moves
    ''' the selected thumb 5 pixels, and -120 moves it -5.
    ''' </summary>
    Public Sub excMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MoveUnit As Integer = 0

        If m_moveType = MoveType.EXPONENTOFTWO Then
            MoveUnit = CInt(e.Delta / 120)

            '右回転（プラス値）の時は右に移動
            If MoveUnit > 0 Then


                ' Thumb1 drags thumb2 with it; thumb2 alone takes the next GraphControl step from
                ' its current real position.
                If SelectThumb = THUMB1_ID Then
                    SetSyncPos(MoveUnit, True)
                ElseIf SelectThumb = THUMB2_ID Then
                    SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                m_ThumbPosInfoArray(THUMB2_ID).MaxPos, True))
                End If

                '左回転（マイナス値）の時は左に移動
            ElseIf MoveUnit < 0 Then


                If SelectThumb = THUMB1_ID Then
                    SetSyncPos(MoveUnit, False)
                ElseIf SelectThumb = THUMB2_ID Then
                    SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                m_ThumbPosInfoArray(THUMB2_ID).MaxPos, False))
                End If

            End If
        Else
            '通常の移動
            MoveUnit = CInt(e.Delta / 120 * 5)

            ' Partial wheel deltas that round to zero pixels are ignored without a repaint or
            ' event.
            If MoveUnit = 0 Then
                Exit Sub
            End If

            SetThumbCurrentPos(MoveUnit)
        End If

    End Sub

    ''' <summary>
    ''' Returns the clamped pixel position; thumb must be THUMB1_ID or THUMB2_ID or the array index
    ''' throws.
    ''' </summary>
    Public Function GetThumbPos(ByVal thumb As Integer) As Integer
        Return m_ThumbPosInfoArray(thumb).CurrentPos
    End Function

    Public Function GetThumbRealPos(ByVal thumb As Integer) As Double
        Return m_ThumbPosInfoArray(thumb).CurrentRealPos
    End Function

    ''' <summary>
    ''' Turning the mode off leaves the real positions as they are; they go stale while the normal
    ''' mode moves pixels, and turning the mode on resyncs them.
    ''' </summary>
    Public Sub ChangeMoveExponentOfTwo(ByVal onoff As Boolean)

        If onoff = True Then
            m_moveType = MoveType.EXPONENTOFTWO
            ' Doubling steps start from where the thumbs stand now, and keep their gap.
            Thumb1RealPos = Thumb1Pos
            Thumb2RealPos = Thumb2Pos
            ' The setters above may have clamped or rounded, so the gap is taken from the stored
            ' values.
            m_SyncThumbPos = Thumb2RealPos - Thumb1RealPos
        Else
            m_moveType = MoveType.NOMAL
        End If

    End Sub

    ' Trackbarのサムが動くときに使う
    Public Sub SetThumbNextPos(ByVal pos As Double)

        ' A target past the selected thumb's MaxPos is ignored rather than clamped, while one
        ' below MinPos is clamped by the real-position setter.
        If m_ThumbPosInfoArray(SelectThumb).MaxPos < pos Then
            Exit Sub
        End If

        If SelectThumb = THUMB1_ID Then
            Thumb1RealPos = pos     '左側のThumb移動
            thumb1.Left = Thumb1Pos
        Else
            Thumb2RealPos = pos     '右側のThumb移動
            thumb2.Left = Thumb2Pos
            ' Only thumb2 moving alone changes the gap, so later SetSyncPos calls keep the new
            ' distance.
            m_SyncThumbPos = Thumb2RealPos - Thumb1RealPos
        End If

        m_TrackBarValueRefresh = True

        ' Refresh paints at once, so OnPaint raises SliderValueChanged before this method returns.
        Me.Refresh()

    End Sub

    ' Thumbの位置(ピクセル単位)を実座標に変換するための関数
    Public Function GetRealPos(ByVal startPos As Double, ByVal currentPos As Double, ByVal range As Integer) As Double
        ' Needs the GraphControl passed to InitSlider; calling this before InitSlider hits a
        ' Nothing reference.
        Return m_GraphControl.GetRealPosByTrackBar(startPos, currentPos, range)
    End Function

    ' 次のThumbの実座標を計算
    Public Function GetNextMovePosExponentOfTwo(ByVal startRealPos As Double, ByVal currentRealPos As Double, ByVal range As Integer, ByVal plus As Boolean) As Double
        '表示されている実座標を算出した上で
        Return m_GraphControl.GetNextXPosByTrackBar(startRealPos, currentRealPos, range, plus)
    End Function

    ''' <summary>
    ''' Same as GetNextMovePosExponentOfTwo but also applies the result to the selected thumb; it
    ''' returns the computed value even when SetThumbNextPos ignored it for exceeding MaxPos.
    ''' </summary>
    Public Function SetNextMovePosExponentOfTwo(ByVal startRealPos As Double, ByVal currentRealPos As Double, ByVal range As Integer, ByVal plus As Boolean) As Double
        Dim retValue As Double

        '表示されている実座標を算出した上で
        retValue = m_GraphControl.GetNextXPosByTrackBar(startRealPos, currentRealPos, range, plus)

        SetThumbNextPos(retValue)

        Return retValue
    End Function

    ' 両方のサムを移動
    Public Sub SetSyncPos(ByVal movePos As Integer, ByVal plus As Boolean)
        Dim newRealPos1 As Double
        Dim newRealPos2 As Double
        Dim gapPos As Double

        ' ピクセル座標を実座標に変換
        newRealPos1 = GetRealPos(m_ThumbPosInfoArray(THUMB1_ID).MinPos, Thumb1Pos + movePos, m_ThumbPosInfoArray(THUMB1_ID).MaxPos)
        newRealPos2 = GetRealPos(m_ThumbPosInfoArray(THUMB2_ID).MinPos, Thumb2Pos + movePos, m_ThumbPosInfoArray(THUMB2_ID).MaxPos)
        gapPos = newRealPos2 - newRealPos1

        ' 大きなシフトを行った時にバックアップ変数から戻す
        If m_SyncThumbPos <> gapPos Then
            newRealPos1 = newRealPos2 - m_SyncThumbPos
        End If

        ' 移動時の領域内チェック
        If (m_ThumbPosInfoArray(THUMB1_ID).MinPos <= newRealPos1) And (m_ThumbPosInfoArray(THUMB2_ID).MaxPos >= newRealPos2) Then
            Thumb1RealPos = newRealPos1
            Thumb2RealPos = newRealPos2
            UpdateThumbPosVew()
        End If

    End Sub

    ' スライダーの位置更新
    Public Sub UpdateThumbPosVew()
        thumb1.Left = Thumb1Pos
        thumb2.Left = Thumb2Pos
        m_TrackBarValueRefresh = True

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Adds a pixel delta to the selected thumb through the clamping setters; the real position is
    ''' not touched, so this serves the normal mode only.
    ''' </summary>
    Private Sub SetThumbCurrentPos(ByVal pos As Integer)


        If SelectThumb = THUMB1_ID Then     '左側のThumb移動
            Thumb1Pos = Thumb1Pos + pos     '左側のThumb移動
            thumb1.Left = Thumb1Pos
        Else
            Thumb2Pos = Thumb2Pos + pos     '右側のThumb移動　
            thumb2.Left = Thumb2Pos
        End If

        m_TrackBarValueRefresh = True

        Me.Refresh()

    End Sub

    'マウスクリック時の処理
    Private Sub Slider_MouseDown(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles Me.MouseDown, TrackBar.MouseDown, _
        thumb1.MouseDown, thumb2.MouseDown

        Dim control As Control

        ' Pixels moved per track click in the normal mode.
        Const movePos As Integer = 2


        ' 左クリックされた場合のみ処理する
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        control = CType(sender, Control)


        ' Handles identify which control raised the event, because one handler serves all four.
        Select Case control.Handle
            Case thumb1.Handle
                thumb1Clicked = True
                SelectThumb = THUMB1_ID
                ' The grabbed thumb is drawn above the other one where they overlap.
                control.BringToFront()
                ' e.Location is relative to the thumb control, so this is the grab offset inside
                ' the thumb.
                m_thumb1StartX = e.Location.X

            Case thumb2.Handle
                thumb2Clicked = True
                SelectThumb = THUMB2_ID
                control.BringToFront()
                m_thumb2StartX = e.Location.X

            Case TrackBar.Handle, Me.Handle
                m_trackRectangleClicked = True

                ' スライダー範囲外を押した場合に、スライダー側を移動
                If m_ThumbPosInfoArray(SelectThumb).CurrentPos < e.Location.X Then
                    If m_moveType <> MoveType.EXPONENTOFTWO Then
                        SetThumbCurrentPos(movePos)  '右へ      


                    End If

                Else
                    If m_moveType <> MoveType.EXPONENTOFTWO Then
                        SetThumbCurrentPos(-movePos) '左へ
                    End If
                End If

        End Select
    End Sub

    'マウスクリック解除時の処理
    Private Sub Slider_MouseUp(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles Me.MouseUp, TrackBar.MouseUp, _
        thumb1.MouseUp, thumb2.MouseUp
        Dim control As Control
        Dim moveRealPos As Integer
        Dim newPos1 As Integer
        Dim newPos2 As Integer
        Dim stepPos As Integer = 2

        ' 左クリックの解除の場合のみ処理をする
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        control = CType(sender, Control)

        Select Case control.Handle
            Case thumb1.Handle

                ' The difference e.X minus m_thumb1StartX is the drag distance, so moveRealPos
                ' equals that distance in pixels.
                newPos1 = Thumb1Pos + e.X - m_thumb1StartX
                moveRealPos = newPos1 - Thumb1Pos

                If m_moveType = MoveType.EXPONENTOFTWO Then
                    If moveRealPos >= 0 Then
                        SetSyncPos(moveRealPos, True)
                    Else
                        SetSyncPos(moveRealPos, False)
                    End If
                End If


                ' Snaps the thumb control back to the stored, clamped position, in case the drag
                ' went past the range.
                control.Left = Thumb1Pos
                SelectThumb = THUMB1_ID
                thumb1Clicked = False

            Case thumb2.Handle

                ' In the doubling mode MouseMove does not move thumb2, so the whole drag is
                ' applied here and is then followed by one GraphControl step in the drag's
                ' direction.
                newPos2 = Thumb2Pos + e.X - m_thumb2StartX

                ' Thumb2の最小値は0
                If newPos2 > Thumb2Pos Then
                    Thumb2Pos = newPos2

                    If m_moveType = MoveType.EXPONENTOFTWO Then
                        Thumb2RealPos = GetRealPos(m_ThumbPosInfoArray(THUMB2_ID).MinPos, Thumb2Pos, m_ThumbPosInfoArray(THUMB2_ID).MaxPos)
                        SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, Thumb2RealPos, m_ThumbPosInfoArray(THUMB2_ID).MaxPos, True))
                    End If


                ElseIf newPos2 < Thumb2Pos Then
                    Thumb2Pos = newPos2
                    If m_moveType = MoveType.EXPONENTOFTWO Then
                        Thumb2RealPos = GetRealPos(m_ThumbPosInfoArray(THUMB2_ID).MinPos, Thumb2Pos, m_ThumbPosInfoArray(THUMB2_ID).MaxPos)
                        SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, Thumb2RealPos, m_ThumbPosInfoArray(THUMB2_ID).MaxPos, False))
                    End If
                End If

                control.Left = Thumb2Pos
                SelectThumb = THUMB2_ID
                thumb2Clicked = False
            Case TrackBar.Handle, Me.Handle

                ' Only releases that follow a press on the track take a step, so a press on a
                ' thumb released over the track does nothing here.
                If m_trackRectangleClicked Then
                    ' スライダー範囲外を押した場合に、スライダー側を移動
                    If m_ThumbPosInfoArray(SelectThumb).CurrentPos < e.Location.X Then
                        If m_moveType = MoveType.EXPONENTOFTWO Then
                            If SelectThumb = THUMB1_ID Then
                                ' Thumb1 shifts the pair by 2 pixels, and thumb2 takes one
                                ' GraphControl step.
                                moveRealPos = stepPos
                                SetSyncPos(moveRealPos, True)
                            ElseIf SelectThumb = THUMB2_ID Then
                                SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                            m_ThumbPosInfoArray(THUMB2_ID).MaxPos, True))
                            End If
                        End If

                    Else
                        If m_moveType = MoveType.EXPONENTOFTWO Then
                            If SelectThumb = THUMB1_ID Then
                                moveRealPos = -stepPos
                                SetSyncPos(moveRealPos, False)
                            ElseIf SelectThumb = THUMB2_ID Then
                                SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                            m_ThumbPosInfoArray(THUMB2_ID).MaxPos, False))
                            End If
                        End If
                    End If

                End If
                m_trackRectangleClicked = False

        End Select
        m_TrackBarValueRefresh = True

        ' Invalidate only queues a repaint, so the change event for this release is raised when
        ' that paint runs.
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs while the left button is held. Thumbs follow the cursor, and a press held on the track
    ''' repeats the 2-pixel nudge on each move in the normal mode.
    ''' </summary>
    Private Sub Slider_MouseMove(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles Me.MouseMove, TrackBar.MouseMove, _
        thumb1.MouseMove, thumb2.MouseMove
        Dim control As Control


        ' 左クリック中のみ処理を行う
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        control = CType(sender, Control)

        Select Case control.Handle
            Case thumb1.Handle


                If m_moveType = MoveType.EXPONENTOFTWO Then
                    Dim newPos As Integer
                    Dim moveRealPos As Integer
                    Dim plus As Boolean

                    ' Because the thumb control moves with the thumb, adding e.X minus the grab
                    ' offset keeps the grab point under the cursor. For example, a thumb at 40
                    ' grabbed at x=3 with the mouse now at x=8 goes to 45.
                    newPos = Thumb1Pos + e.X - m_thumb1StartX
                    moveRealPos = newPos - Thumb1Pos()
                    plus = True

                    '移動方向がマイナスであればplusはfalseに設定
                    If moveRealPos < Thumb1Pos Then
                        plus = False
                    End If

                    SetSyncPos(moveRealPos, plus)
                Else
                    Thumb1Pos = Thumb1Pos + e.X - m_thumb1StartX
                End If


                control.Left = Thumb1Pos
                SelectThumb = THUMB1_ID


            Case thumb2.Handle

                ' In the doubling mode thumb2 stays put while dragging, and MouseUp applies the
                ' drag.
                If m_moveType <> MoveType.EXPONENTOFTWO Then
                    Thumb2Pos = Thumb2Pos + e.X - m_thumb2StartX
                End If

                control.Left = Thumb2Pos
                SelectThumb = THUMB2_ID

            Case TrackBar.Handle

                If m_trackRectangleClicked Then
                    ' スライダー範囲外を押した場合に、スライダー側を移動
                    If m_ThumbPosInfoArray(SelectThumb).CurrentPos < e.Location.X Then
                        If m_moveType <> MoveType.EXPONENTOFTWO Then
                            SetThumbCurrentPos(2)  '右へ
                        End If
                    Else
                        If m_moveType <> MoveType.EXPONENTOFTWO Then
                            SetThumbCurrentPos(-2) '左へ
                        End If
                    End If
                End If

            Case Me.Handle

                If m_trackRectangleClicked Then
                    ' スライダー範囲外を押した場合に、スライダー側を移動
                    If m_ThumbPosInfoArray(SelectThumb).CurrentPos < e.Location.X Then
                        If m_moveType <> MoveType.EXPONENTOFTWO Then
                            SetThumbCurrentPos(2)  '右へ
                        End If
                    Else
                        If m_moveType <> MoveType.EXPONENTOFTWO Then
                            SetThumbCurrentPos(-2) '左へ
                        End If
                    End If
                End If

        End Select

        ' The flag is set after this synchronous Refresh, so the event for this move comes from a
        ' later paint.
        Me.Refresh()

        m_TrackBarValueRefresh = True


    End Sub


    '値の変更(値が増減した)時に発生するイベント
    Public Event SliderValueChanged As EventHandler

    '値の変更検出および通知のメソッド
    Protected Overridable Sub OnValueChanged(ByVal e As EventArgs)
        '通知の実行
        RaiseEvent SliderValueChanged(Me, e)

    End Sub

    'コントロールの描画時のイベント・ハンドラ
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If m_TrackBarValueRefresh = True Then
            m_TrackBarValueRefresh = False
            OnValueChanged(New EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys act only in the doubling mode. Left and Right shift the pair by 1 pixel when
    ''' thumb1 is selected, or take one GraphControl step when thumb2 is selected.
    ''' </summary>
    Public Sub Slider_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown, thumb1.KeyDown, thumb2.KeyDown
        Dim stepPos As Integer = 1

        Select Case e.KeyCode
            Case Windows.Forms.Keys.Left

                If m_moveType = MoveType.EXPONENTOFTWO Then
                    If SelectThumb = THUMB1_ID Then
                        SetSyncPos(-stepPos, False)
                    ElseIf SelectThumb = THUMB2_ID Then
                        SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                    m_ThumbPosInfoArray(THUMB2_ID).MaxPos, False))
                    End If
                End If

            Case Windows.Forms.Keys.Right

                If m_moveType = MoveType.EXPONENTOFTWO Then
                    If SelectThumb = THUMB1_ID Then
                        SetSyncPos(stepPos, True)
                    ElseIf SelectThumb = THUMB2_ID Then
                        SetThumbNextPos(GetNextMovePosExponentOfTwo(m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos, m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos, _
                                                                    m_ThumbPosInfoArray(THUMB2_ID).MaxPos, True))
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Marking Left and Right as input keys makes them reach KeyDown on the thumbs instead of
    ''' moving focus. Up and Down match an empty case and keep their default handling.
    ''' </summary>
    Public Sub thumb_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles thumb1.PreviewKeyDown, thumb2.PreviewKeyDown

        Select Case e.KeyCode
            Case Windows.Forms.Keys.Up, Windows.Forms.Keys.Down
            Case Windows.Forms.Keys.Left, Windows.Forms.Keys.Right
                e.IsInputKey = True
        End Select

    End Sub

    ' This Thumb Name for preparation
    Public Property Thumb1Pos() As Integer
        Get
            Return m_ThumbPosInfoArray(THUMB1_ID).CurrentPos
        End Get
        Set(ByVal Value As Integer)
            ' Clamps to the thumb's range; with MaxPos 100, setting 105 stores 100.
            If Value < m_ThumbPosInfoArray(THUMB1_ID).MinPos Then
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = m_ThumbPosInfoArray(THUMB1_ID).MinPos
            ElseIf Value > m_ThumbPosInfoArray(THUMB1_ID).MaxPos Then
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = m_ThumbPosInfoArray(THUMB1_ID).MaxPos

            Else
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = Value
            End If
        End Set

    End Property

    ' This Thumb Name for preparation
    Public Property Thumb2Pos() As Integer
        Get
            Return m_ThumbPosInfoArray(THUMB2_ID).CurrentPos
        End Get
        Set(ByVal Value As Integer)
            If Value < m_ThumbPosInfoArray(THUMB2_ID).MinPos Then
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = m_ThumbPosInfoArray(THUMB2_ID).MinPos
            ElseIf Value > m_ThumbPosInfoArray(THUMB2_ID).MaxPos Then
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = m_ThumbPosInfoArray(THUMB2_ID).MaxPos
            Else
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = Value
            End If
        End Set

    End Property


    Public Property Thumb1RealPos() As Double
        Get
            Return m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos
        End Get
        Set(ByVal Value As Double)
            ' Clamps the real value to the same MinPos..MaxPos range and derives the pixel
            ' position from it. Rounding is away from zero, so 12.5 gives 13 where plain CInt
            ' would give 12.
            If Value < m_ThumbPosInfoArray(THUMB1_ID).MinPos Then
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = m_ThumbPosInfoArray(THUMB1_ID).MinPos
                m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos = m_ThumbPosInfoArray(THUMB1_ID).MinPos
            ElseIf Value > m_ThumbPosInfoArray(THUMB1_ID).MaxPos Then
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = m_ThumbPosInfoArray(THUMB1_ID).MaxPos
                m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos = m_ThumbPosInfoArray(THUMB1_ID).MaxPos
            Else
                m_ThumbPosInfoArray(THUMB1_ID).CurrentPos = CInt(Math.Round(Value, MidpointRounding.AwayFromZero))
                m_ThumbPosInfoArray(THUMB1_ID).CurrentRealPos = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same clamping and rounding as Thumb1RealPos, applied to thumb2.
    ''' </summary>
    Public Property Thumb2RealPos() As Double
        Get
            Return m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos
        End Get
        Set(ByVal Value As Double)
            If Value < m_ThumbPosInfoArray(THUMB2_ID).MinPos Then
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = m_ThumbPosInfoArray(THUMB2_ID).MinPos
                m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos = m_ThumbPosInfoArray(THUMB2_ID).MinPos
            ElseIf Value > m_ThumbPosInfoArray(THUMB2_ID).MaxPos Then
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = m_ThumbPosInfoArray(THUMB2_ID).MaxPos
                m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos = m_ThumbPosInfoArray(THUMB2_ID).MaxPos
            Else
                m_ThumbPosInfoArray(THUMB2_ID).CurrentPos = CInt(Math.Round(Value, MidpointRounding.AwayFromZero))
                m_ThumbPosInfoArray(THUMB2_ID).CurrentRealPos = Value
            End If
        End Set
    End Property

    ' 選択サムは今回よく使うため、変数名に_を付けない
    Public Property SelectThumb() As Integer
        Get
            Return m_SelectThumb
        End Get
        Set(ByVal Value As Integer)
            m_SelectThumb = Value
        End Set
    End Property

End Class
