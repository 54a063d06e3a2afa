' Partial Windows Forms class that declares FSUIPC offset fields for simulator values, the user32
' SetWindowPos call with its z-order constants, and aircraft position and variation fields. The
' constructor builds the designer controls, and Dispose releases the component container before
' the base form.
Imports System.Math
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox

    Private Const AppTitle As String = "Add Airports to CockpitStatus Programs"

    ''' <summary>
    ''' Flag bits for uFlags; SWP_NOSIZE Or SWP_NOMOVE (value 3) changes only z-order, keeping size
    ''' and position.
    ''' </summary>
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2
    ''' <summary>
    ''' Values for hWndInsertAfter, passed as IntPtr, that put the window above non-topmost windows
    ''' or back into normal order.
    ''' </summary>
    Public Const HWND_TOPMOST As Integer = -1
    Public Const HWND_NOTOPMOST As Integer = -2
    Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean

    ''' <summary>
    ''' Each FSUIPC.Offset is tied to a fixed offset address, and its generic type sets the value's
    ''' width.
    ''' </summary>
    Dim LatAircraft As New FSUIPC.Offset(Of Long)(&H560)
    Dim LonAircraft As New FSUIPC.Offset(Of Long)(&H568)

    Dim FsVersion As New FSUIPC.Offset(Of Short)(&H3308)
    Dim GroundAlt As New FSUIPC.Offset(Of Short)(&HB4C)                 'altitude above sea level in meters (MSL)
    Dim compass As New FSUIPC.Offset(Of Double)(&H2CC)
    Dim gyroDrift As New FSUIPC.Offset(Of Short)(&HC3E)
    Dim magneticVariation As New FSUIPC.Offset(Of Short)(&H2A0)
    Dim Altitude As New FSUIPC.Offset(Of Long)(&H570)                 'altitude in meters (MSL)

    Dim playerHeadingTrue As New FSUIPC.Offset(Of UInteger)(&H580)
    Private lat1 As Double = 0.0 'Aircraft Latitude
    Private lon1 As Double = 0.0 'Aircraft Longitude

    Private EditAirport As Boolean = False

    Public CompassDec As Double = 0.0
    Public MagVariation As Double = 0.0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally disposes the base form even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
