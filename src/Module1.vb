' Holds the program's shared data model. Each loaded spectrum is a Spectrum carrying its
' time-domain trace, Fourier magnitude and phase, absorption and n/k results, each with its own
' resolution and range fields. Module-level arrays hold the loaded spectra, the plot order and the
' node and line colours. The structures are serializable so Form1 can write them into a project's
' Proj record, whose binder accepts these types by full name.
Option Strict Off

Imports System
Imports System.Windows.Forms

Module Module1

    Public Const PI As Double = 3.14159265358979
    Public Const VC As Double = 0.299792458
    ''' <summary>
    ''' Renaming or moving Spectrum, TDD, FT, Abs or nk changes the full name ProjBinder checks, so
    ''' project files saved before the change are refused.
    ''' </summary>
    <Serializable()> Public Structure Spectrum
        Public fpath As String
        Public name As String
        Public Color As Integer
        Public NodeNo As Integer
        Public TDData As TDD
        Public FTData As FT
        Public ABData As Abs
        Public NKData As nk
    End Structure
    <Serializable()> Public Structure TDD
        Public header As String
        Public res As Double
        Public intensity() As Double
        Public Maxpos As Integer
        Public Minpos As Integer
        Public tMin As Double
        Public tMax As Double
        Public iMin As Double
        Public iMax As Double
        Public iShift As Double
    End Structure
    <Serializable()> Public Structure FT
        Public header As String
        Public res As Double
        Public sbs() As Double
        Public phase() As Double
        Public fMin As Double
        Public fMax As Double
        Public sMax As Double
        Public sMin As Double
        Public pMax As Double
        Public pMin As Double
        Public sShift As Double
        Public pShift As Double
    End Structure
    <Serializable()> Public Structure Abs
        Public header As String
        Public res As Double
        Public abs() As Double
        Public fMin As Double
        Public fMax As Double
        Public aMin As Double
        Public aMax As Double
        Public aShift As Double
    End Structure
    <Serializable()> Public Structure nk
        Public header As String
        Public res As Double
        Public n() As Double
        Public k() As Double
        Public fMin As Double
        Public fMax As Double
        Public nMin As Double
        Public nMax As Double
        Public kMin As Double
        Public kMax As Double
        Public nShift As Double
        Public kShift As Double
    End Structure

    ''' <summary>
    ''' Six rows, indices 0 to 5, each Nothing until it is given an Integer array of its own.
    ''' </summary>
    Public Plotorder(5)() As Integer

    Public Data() As Spectrum

    Public NodeColor(7) As Color
    Public LineColor(7) As Color

End Module
