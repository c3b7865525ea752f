''' <summary>
''' Converts between degree notations and turns distances in metres into degree spans. Also reads a
''' position from the fields of an NMEA RMC sentence. GetBreddeLaengdeFromRMC returns latitude and
''' longitude in the DDMM.mmm form that GraderMinut2Grader turns into decimal degrees. The module
''' fields and structures hold GPS measurements and a map picture bounded by a latitude/longitude
''' rectangle.
''' </summary>
Module GenerelleFunktionerGeo

Friend PubGPSdata(,) As Double
Friend PubGPSMaaling() As structGPSMaaling
Friend PubGPSBillede As structGPSBillede

''' <summary>
''' "55 30 36 N" becomes 55 + 30/60 + 36/3600 = 55.51. A trailing W or S negates the result. Without
''' a letter, the direction defaults to N or E depending on Bredde. Blank input returns 0. Parts
''' must be separated by single spaces, and CDbl reads them in the current culture.
''' </summary>
Public Function GMS2Grader(gms As String, Bredde As Boolean) As Double
' Omregn grader, minutter og sekunder med retning til decimalgrader
Dim Grader As Double
Dim Retning As String
Dim Dele As String()
gms = Trim(gms)
If gms = "" Then GMS2Grader = 0 : Exit Function
Retning = UCase(Mid(gms, Len(gms), 1))
If IsCifre(Retning) Then
    If Bredde Then Retning = "N" Else Retning = "E"
Else
    gms = Trim(Mid(gms, 1, Len(gms) - 1))
End If
Dele = Split(gms, " ", 3)
Grader = CDbl(Dele(0))
If Not Dele.GetLength(0) < 2 Then Grader += CDbl(Dele(1)) / 60
If Not Dele.GetLength(0) < 3 Then Grader += CDbl(Dele(2)) / 3600
If UCase(Retning) = "W" Or UCase(Retning) = "S" Then Grader = -Grader
GMS2Grader = Grader
End Function

Public Function Grader2Graderminut(Grader As Double) As Double
' Decimal degrees become DDMM form: 55.5 gives 55*100 + 0.5*60 = 5530. Because Mod keeps the sign,
' -55.5 gives -5530.
Grader2Graderminut = Fix(Grader) * 100 + (Grader Mod 1) * 60
End Function

Public Function GraderMinut2Grader(GraderMinut As Double) As Double
' Fix truncates toward zero, so 5530 splits into 55 and 30, giving 55.5. Likewise -5530 gives
' -55.5.
Dim Grad As Double = Fix(GraderMinut / 100)
Dim Minut As Double = GraderMinut - Grad * 100
GraderMinut2Grader = Grad + Minut / 60
End Function

Public Function FormatInputGrader(Grader As String) As String
If Grader Is Nothing Then
    FormatInputGrader = ""
Else
    FormatInputGrader = Trim(Grader)
End If
End Function

Public Function Meter2Bredde(Meter As Double) As Double
' The earth's circumference is taken as 40074155.89 m, so one degree of latitude is about 111317
' m.
Meter2Bredde = Meter / 40074155.889191404 * 360
End Function

Public Function Meter2Laengde(Meter As Double, Bredde As Double) As Double
' The equator radius of 6378000 m is scaled by cos(latitude). At 60° a metre spans twice as many
' degrees of longitude as at the equator. Near the poles the divisor tends to zero.
Meter2Laengde = Meter / (2 * Math.PI * Math.Cos(Bredde * Math.PI / 180) * 6378000) * 360
End Function

''' <summary>
''' Index 2 must be "A" for a valid fix. Indexes 3 to 6 hold latitude, N/S, longitude and E/W.
''' Bredde can already be changed when False is returned.
''' </summary>
Public Function GetBreddeLaengdeFromRMC(linie() As String, ByRef Bredde As Double, ByRef Laengde As Double) As Boolean
' Hent bredde og længde fra en RMC linie
If linie.GetLength(0) < 7 Then GetBreddeLaengdeFromRMC = False : Exit Function
If linie(2) <> "A" Then GetBreddeLaengdeFromRMC = False : Exit Function
If Not IsNumeric(linie(3)) Then GetBreddeLaengdeFromRMC = False : Exit Function
If linie(4) <> "N" And linie(4) <> "S" Then GetBreddeLaengdeFromRMC = False : Exit Function
If Not IsNumeric(linie(5)) Then GetBreddeLaengdeFromRMC = False : Exit Function
If linie(6) <> "E" And linie(6) <> "W" Then GetBreddeLaengdeFromRMC = False : Exit Function
Bredde = Convert.ToDouble(Replace(linie(3), ".", PubNumberDecimalSeparator))
' In DDMM form, 8000 means 80° and 18000 means 180°.
If Bredde > 8000 Then GetBreddeLaengdeFromRMC = False : Exit Function
If linie(4) = "S" Then Bredde = -Bredde
Laengde = Convert.ToDouble(Replace(linie(5), ".", PubNumberDecimalSeparator))
If Laengde > 18000 Then GetBreddeLaengdeFromRMC = False : Exit Function
If linie(6) = "W" Then Laengde = -Laengde
GetBreddeLaengdeFromRMC = True
End Function

Public Structure structGPSRectangel
    Public Left As Double       'Længdegrad
    Public Top As Double       'Breddegrad
    Public Right As Double       'Længdegrad
    Public Bottom As Double      'Breddegrad
End Structure

Public Structure structGPSMaaling
    Public Type As Integer       'Streg(1) eller tekst(2)
    Public Navn As String
    Public StartIndx As Integer       'Start og slutindex til tabel
    Public SlutIndx As Integer       'Start og slutindex til tabel
End Structure

Public Structure structGPSBillede
    Public Navn As String      'Navnet på kortfilen
    Public Rect As structGPSRectangel      'Rectangulær kortdata
End Structure

End Module
