Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Settings are Shared fields, so the whole program sees one copy whatever PM instance is made.
	''' </summary>
	<StructLayout(LayoutKind.Sequential)> Public Structure PM
		''' <summary>
		''' A structure needs at least one instance member. Only this field takes part in the
		''' sequential layout.
		''' </summary>
		Dim dum As Boolean                  'simply to declare the structure
		Shared Ready As Boolean = False
		Shared Running As Boolean = False
		Shared DeChnl1 As Boolean           'DE channel1 check
		Shared DeChnl2 As Boolean           'DE channel2 check
		Shared DeChnl3 As Boolean           'DE channel3 check
		Shared DeChnl4 As Boolean           'DE channel4 check
		Shared DeSavewave As Boolean        'DE Save wave to file
		Shared DeFreq As Boolean            'DE frequency Measurement
		Shared DePk2Pk As Boolean           'DE PeaktoPeak Measurement
		Shared DeMean As Boolean            'DE mean Measurement
		Shared DePeriod As Boolean          'DE period Measurement
		Shared DeRise As Boolean            'DE RiseTime
		Shared DeFall As Boolean            'DE FallTime
		Shared DeRMS As Boolean             'DE RMS value
		Shared DePWid As Boolean            'DE Positive Pulse Width
		Shared DeNWid As Boolean            'DE Negative Pulse Width
		Shared DeStatsfile As String        'DE Stats FileName
		Shared DeWavefile As String         'DE Waves FileName
		Shared DeTimePeriod As Single       'DE Time Period
		Shared DeNumData As Integer         'DE number of collection (nevents)
		Shared DeAutoSave As Integer		  'DE number of collection per save
		Shared DeBeep As Boolean			 'DE Beep when every save
		Shared DePeakwatch As Boolean		 'DE
		Shared DeMeanWatch As Boolean		 'DE 
	End Structure
	''' <summary>
	''' Sequential layout keeps r before i: two 8-byte Doubles, 16 bytes in all.
	''' </summary>
	<StructLayout(LayoutKind.Sequential)> Public Structure COMPLEX
		Dim r As Double
		Dim i As Double
	End Structure
End Class
