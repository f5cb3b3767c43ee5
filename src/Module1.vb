' Holds program-wide state as public module fields that any code in the project reads and writes
' directly. Nothing here initializes them, so numbers start at zero, flags at False and strings at
' Nothing until assigned. Also declares a Win32 version query with its structure, and a function
' that reports the operating system's service pack as text.
Option Strict On
Module Module1
    ''' <summary>
    ''' Module members are shared and reachable without qualification, so every form sees the same
    ''' copy of each value.
    ''' </summary>
    Public D As Double, A As Double, U As Double
    Public C As Double, Q As Double, T As Double
    Public K As Double, Q11 As Double, L11 As Double
    Public L22 As Double, R33 As Double, L As Double
    Public I As Double, P As Double, S As Double, LR As Double
    ''' <summary>
    ''' VB array bounds are upper indices: SlotValues holds 221 elements (0 to 220), and each (50) array
    ''' holds 51 (0 to 50).
    ''' </summary>
    Public SlotValues(220) As Double, T_(50) As Double, E_(50) As Double
    Public Y_(50) As Double, G_(50) As Double, YR As Double
    Public MFO3A As Boolean, MKFO4 As Boolean, MFO6A As Boolean
    Public MFO7A As Boolean, MFO9 As Boolean, MFO9F As Boolean, MForm8TabControl1SelectedIndex1 As Boolean, Mform6PRINT As Boolean
    Public DefaultSettingX As Integer, DefaultSettingY As Integer, DIR00001 As String
    Public SavefileName001 As String, SAVEINI As String, DAYSFor As String
    ''' <summary>
    ''' KEY_ has 11 slots, indices 0 to 10.
    ''' </summary>
    Public UserID As String, KEY001 As String, KEY_(10) As String
    Public UserKeyOn As Boolean, CreateAndLastWritetime As Boolean, EndDate As Date
    Public ErrorNo000 As Boolean, TextNo_001 As Double
    Public D_T As Boolean, A_T As Boolean, U_T As Boolean
    Public C_T As Boolean, Q_T As Boolean, T_T As Boolean
    Public K_T As Boolean, Q11_T As Boolean, L11_T As Boolean
    Public L22_T As Boolean, R33_T As Boolean
    ''' <summary>
    ''' Indices 0 to 30 give 31 flags; the array on the next line has four, 0 to 3.
    ''' </summary>
    Public MForm2RadioButtonChecked_(30) As Boolean
    Public Mform2TabControl1SelectedIndex_(3) As Boolean
    Public A000 As String, A001 As String, A002 As String
    Public A003 As String, A004 As String, A005 As String
    Public A006 As String, A007 As String, A008 As String
    Public A009 As String, A010 As String, A011 As String
    Public A012 As String, A013 As String, A014 As String
    Public A015 As String, A016 As String, A017 As String
    Public A018 As String, A019 As String, A020 As String
    Public A021 As String
    Public XXX As Integer, YYY As Integer, SCAL As Integer
    Public XSCAL As Integer, YSCAL As Integer, XYPLUS As Integer
    Public SCALPLUS As Integer, YAM As Integer, PLUSZERO As Integer
    Public Dec As Integer, RowNo As Integer, VXAX As Double
    Public VXAY As Double, PictureSizeX As Integer, PictureSizeY As Integer
    Public PrintX As Integer, PrintY As Integer
    'EXCEL
    Public GraphicOn As Boolean, NextPage As Boolean, GraphicDefault As Boolean
    Public ExcelDefault As Boolean
    ''' <summary>
    ''' Returns nonzero on success; the caller must set dwOSVersionInfoSize to the structure's byte
    ''' size before calling.
    ''' </summary>
    Private Declare Function GetVersionExA Lib "kernel32" (ByRef lpVersionInformation As OSVERSIONINFO) As Short
    Private Structure OSVERSIONINFO
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        ''' <summary>
        ''' ByValTStr embeds a fixed 128-character buffer inside the structure, matching the native
        ''' layout instead of passing a string pointer.
        ''' </summary>
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=128)> Dim szCSDVersion As String

    End Structure
    'ver.300
    Public Function getServicePack() As String

        Dim csd As String = System.Environment.OSVersion.ServicePack

        ' Len returns 0 for both Nothing and an empty string, and ServicePack is empty when no
        ' service pack is installed, so either case yields the fixed message.
        If Len(csd) = 0 Then

            Return "No Service Pack Installed"
        Else

            Return csd
        End If

    End Function
End Module
