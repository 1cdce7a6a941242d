#Region "Option Statements"

Option Strict Off
Option Explicit On

#End Region

#Region "Imports Statements"

Imports System.Windows.Forms.Form
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms.BorderStyle
Imports SmartGenHEM

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs. Any setup that touches a
    ''' label, list box or picture box must come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose, when Disposing is True. During
            ' finalization the other managed objects may already be gone. The Nothing check keeps
            ' Dispose from failing when no container was ever created.
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths, so each alarm array holds 21 entries,
    ''' indexed 0 to 20. Loops over them should run To 20 or use UBound, not stop at 19. Unfilled
    ''' entries stay Nothing, so readers must allow for Nothing.
    ''' </summary>
    Public Alarms1Str(20) As String
    Public Alarms2Str(20) As String
    Public Alarms3Str(20) As String
    Public Alarms4Str(20) As String
    Public Alarms5Str(20) As String
    ''' <summary>
    ''' Each of these arrays holds six entries, indexed 0 to 5. Elements start as Nothing until they
    ''' are assigned.
    ''' </summary>
    Private ConfigSensorStr(5) As String
    Private InputStr(5) As String
    Private OutputStr(5) As String
    Private WHStr(5) As String
    ''' <summary>
    ''' This array holds five entries, indexed 0 to 4, one fewer than the sensor, input and output
    ''' arrays above.
    ''' </summary>
    Private AlarmLbl(4) As String
    Private FlexibleFlowUnit As String
    ''' <summary>
    ''' Option Strict is Off, so an Integer or Double assigned here is converted silently at run
    ''' time. A value outside 0 to 65535 throws OverflowException instead of failing to compile.
    ''' </summary>
    Private FlowUnit As UShort
    Private Capacity As Integer

End Class
