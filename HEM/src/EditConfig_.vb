Namespace Global.SmartGenHEM

    ''' <summary>
    ''' 数值编辑控件：名称标签、滑块和数字框保持同步（CNumMin..CNumMax，CNumPoint 位小数，步长
    ''' CNumIncrement），右侧显示范围和单位或 CView 文字。CValue 是不带小数点的整数值，值改变时
    ''' 引发 CValueChange。
    ''' </summary>
    Public Class EditConfig_
        Inherits System.Windows.Forms.UserControl

        Public Enum CVType
            CNum = 0
            CView = 1
        End Enum

        Public Event CValueChange(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' The layout is fixed: the name spans 0–200, the slider 200–400, the number box 405–485,
        ''' and the range text starts at 490.
        ''' </summary>
        Private ReadOnly LblName As New Label With {.AutoSize = False, .Location = New Point(0, 6), .Size = New Size(200, 18)}
        Private ReadOnly Track As New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None, .Location = New Point(200, 2), .Size = New Size(200, 24)}
        Private ReadOnly Num As New NumericUpDown With {.Location = New Point(405, 3), .Size = New Size(80, 21)}
        Private ReadOnly LblRange As New Label With {.AutoSize = True, .Location = New Point(490, 6)}
        ''' <summary>
        ''' The stored value is a scaled integer; with CNumPoint 1, the value 123 shows as 12.3.
        ''' </summary>
        Private _CValue As Long
        Private _CNumPoint As Integer
        Private _CRange As String = ""
        Private _CView As String = ""
        Private _CViewStyle As CVType = CVType.CNum
        ''' <summary>
        ''' While CValue pushes a value into the slider and the number box, this flag stops their
        ''' ValueChanged handlers from feeding it back.
        ''' </summary>
        Private Syncing As Boolean

        Public Sub New()
            Controls.AddRange(New Control() {LblName, Track, Num, LblRange})
            ' The slider position is taken directly as the scaled value, with no division.
            AddHandler Track.ValueChanged, Sub() If Not Syncing Then CValue = Track.Value
            ' A number box showing 12.3 with CNumPoint 1 becomes 123; CLng rounds any remainder.
            AddHandler Num.ValueChanged, Sub() If Not Syncing Then CValue = CLng(Num.Value * CDec(10 ^ _CNumPoint))
        End Sub

        Public Property CName As String
            Get
                Return LblName.Text
            End Get
            Set(ByVal value As String)
                LblName.Text = value
            End Set
        End Property

        Public Property CNTScale As Long = 1
        Public Property CNumRightMove As Long
        Public Property CRangeRightMove As Integer
        Public Property CUnit As String = ""

        Public Property CNumMin As Decimal
            Get
                ' The number box holds its bounds in displayed units, and the getter scales them
                ' back.
                Return Num.Minimum * CDec(10 ^ _CNumPoint)
            End Get
            Set(ByVal value As Decimal)
                Num.Minimum = value / CDec(10 ^ _CNumPoint)
            End Set
        End Property

        Public Property CNumMax As Decimal
            Get
                Return Num.Maximum * CDec(10 ^ _CNumPoint)
            End Get
            Set(ByVal value As Decimal)
                Num.Maximum = value / CDec(10 ^ _CNumPoint)
            End Set
        End Property

        Public Property CNumPoint As Integer
            Get
                Return _CNumPoint
            End Get
            Set(ByVal value As Integer)
                ' The bounds are read in scaled units before the point changes and then rescaled,
                ' so the scaled bounds survive. A CNumMax of 1000 at point 0 becomes Num.Maximum
                ' 100.0 at point 1 while CNumMax stays 1000.
                Dim mn As Decimal = CNumMin, mx As Decimal = CNumMax
                _CNumPoint = value
                Num.DecimalPlaces = value
                Num.Maximum = mx / CDec(10 ^ value)
                Num.Minimum = mn / CDec(10 ^ value)
            End Set
        End Property

        Public Property CNumIncrement As Decimal
            Get
                Return Num.Increment * CDec(10 ^ _CNumPoint)
            End Get
            Set(ByVal value As Decimal)
                Num.Increment = value / CDec(10 ^ _CNumPoint)
                ' The slider step stays in scaled units. An increment of 5 with point 1 gives
                ' SmallChange 5 and Num.Increment 0.5.
                Track.SmallChange = CInt(value)
            End Set
        End Property

        Public Property CTrackMin As Integer
            Get
                Return Track.Minimum
            End Get
            Set(ByVal value As Integer)
                Track.Minimum = value
            End Set
        End Property

        Public Property CTrackMax As Integer
            Get
                Return Track.Maximum
            End Get
            Set(ByVal value As Integer)
                Track.Maximum = value
            End Set
        End Property

        Public Property CRange As String
            Get
                Return _CRange
            End Get
            Set(ByVal value As String)
                _CRange = value
                ShowRange()
            End Set
        End Property

        Public Property CView As String
            Get
                Return _CView
            End Get
            Set(ByVal value As String)
                _CView = value
                ShowRange()
            End Set
        End Property

        Public Property CViewStyle As CVType
            Get
                Return _CViewStyle
            End Get
            Set(ByVal value As CVType)
                _CViewStyle = value
                ShowRange()
            End Set
        End Property

        ''' <summary>值限制在 CNumMin..CNumMax 内，滑块和数字框随之更新。</summary>
        Public Property CValue As Long
            Get
                Return _CValue
            End Get
            Set(ByVal value As Long)
                ' The value is clamped to the scaled bounds; with a range of 0..500, setting 600
                ' stores 500.
                value = CLng(Math.Max(CNumMin, Math.Min(CNumMax, value)))
                ' The comparison is made after clamping, so the event fires only on a real change.
                Dim changed As Boolean = (value <> _CValue)
                _CValue = value
                Syncing = True
                Num.Value = value / CDec(10 ^ _CNumPoint)
                ' The slider clamps separately against its own range, which is set through
                ' CTrackMin and CTrackMax and can differ from the number range.
                Track.Value = CInt(Math.Max(Track.Minimum, Math.Min(Track.Maximum, value)))
                Syncing = False
                ' The event is raised after Syncing is cleared, so listeners may set CValue again.
                If changed Then RaiseEvent CValueChange(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>CView 不是设计器的占位文字时显示它，否则显示范围。</summary>
        Private Sub ShowRange()
            ' "CView" is treated like an empty string, so the range text is shown instead.
            If _CView <> "" And _CView <> "CView" Then
                LblRange.Text = _CView
            Else
                LblRange.Text = _CRange
            End If
        End Sub
    End Class

End Namespace
