<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Setting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cb_AppPCNameRGB As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These initializers run when the form is constructed, before InitializeComponent. They take a
    ''' one-time copy of frm_AutoShutdown's values, and later changes there are not seen by an open
    ''' settings form.
    ''' </summary>
    Public TextColorValueR As String = frm_AutoShutdown.AppTextColorR
    Public TextColorValueG As String = frm_AutoShutdown.AppTextColorG
    Public TextColorValueB As String = frm_AutoShutdown.AppTextColorB
    ''' <summary>
    ''' A second colour is kept apart from the first, so each of the two colour settings can change
    ''' without touching the other.
    ''' </summary>
    Public TextColorValueR2 As String = frm_AutoShutdown.AppTextColorR2
    Public TextColorValueG2 As String = frm_AutoShutdown.AppTextColorG2
    Public TextColorValueB2 As String = frm_AutoShutdown.AppTextColorB2
    ''' <summary>
    ''' With no initializer, the font name starts as Nothing until something assigns it.
    ''' </summary>
    Public SNfname As String
    ''' <summary>
    ''' Declared Integer, so a fractional point size cannot be stored exactly. Any assignment from a
    ''' Single size keeps only a whole number.
    ''' </summary>
    Public SNfsize As Integer
    ''' <summary>
    ''' Starts as FontStyle.Regular, the zero value, until assigned.
    ''' </summary>
    Public SNfStyle As FontStyle
    Public PNfname As String
    Public PNfsize As Integer
    Public PNfStyle As FontStyle
    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Public LSAnimation As Integer
    ''' <summary>
    ''' Dim at class level is Private to this form and starts at 0.
    ''' </summary>
    Dim DGR_Count As Integer
    ''' <summary>
    ''' Starts False for each new instance of the form.
    ''' </summary>
    Dim Activate_notischeduler As Boolean

    ''' <summary>
    ''' The controls declared above do not exist until InitializeComponent returns, so no code in
    ''' this constructor may touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form dispose always runs, even when disposing the
        ' component list throws.
        Try
            ' components is only disposed on an explicit Dispose call. When disposing is False
            ' (finalizer path) other managed objects may already be finalized and must not be
            ' touched. It can also be Nothing when the designer added no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base class release its window handle and controls
            ' on both the explicit and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
