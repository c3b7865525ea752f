''' <summary>
''' Decides whether the logged-on user may use a function. It first checks the logon level, then
''' checks that the function is allowed by the hardware model coded in PubData.HW.HWid.
''' </summary>
Module GenerelleFunktionerGrant

''' <summary>
''' Access checks compare these values numerically, so a higher value grants everything a lower one
''' does.
''' </summary>
Friend Enum bmLogonNiveau
    IngenLogon = 0
    SuperBruger = 3
    Forhandler = 6
    Brimeno = 9
End Enum
Friend Enum bmFunkkrav
    AlleOK = 0
    IngenOK = 1
    Ur = 2
    Kalender = 3
    Klokkespil = 4
    Klokkekoncert = 5
End Enum

Function ErFunkTilladt(LogNiveauKraevet As bmLogonNiveau, FunkKraevet As bmFunkkrav, Optional BrugerSomForhandlerIDemo As Boolean = True) As Boolean
' Returener en boolean om brugeren kan tilgå programfunktionerne
Dim DP2000Type As String
Dim AktueltNiveau As bmLogonNiveau

' Find aktuelt niveau
AktueltNiveau = PubLogonNiveau
' Giv supervisor forhandler rettigheder hvis nævnt og i demo opsætning
If PubData.HW.Simulation > 0 Then
    If AktueltNiveau = bmLogonNiveau.SuperBruger And BrugerSomForhandlerIDemo Then
        AktueltNiveau = bmLogonNiveau.Forhandler
    End If
End If
If LogNiveauKraevet > AktueltNiveau Then ErFunkTilladt = False : Exit Function
' Anden kontrol
If FunkKraevet = bmFunkkrav.AlleOK Then ErFunkTilladt = True : Exit Function
If FunkKraevet = bmFunkkrav.IngenOK Then ErFunkTilladt = False : Exit Function
' HWid must have at least six characters and start with "DP20". Characters 5 and 6 give the model.
If Len(PubData.HW.HWid) < 6 Then ErFunkTilladt = False : Exit Function
If Not Left(PubData.HW.HWid, 4) = "DP20" Then ErFunkTilladt = False : Exit Function
' Tjek kravet funktion
DP2000Type = Mid(PubData.HW.HWid, 5, 2)
' The model lists are nested, so model "41" allows Ur, Kalender and Klokkespil but not
' Klokkekoncert.
Select Case FunkKraevet
Case bmFunkkrav.Ur
    If InStr("20,30,31,40,41,50,51", DP2000Type) > 0 Then ErFunkTilladt = True : Exit Function
Case bmFunkkrav.Kalender
    If InStr("30,31,40,41,50,51", DP2000Type) > 0 Then ErFunkTilladt = True : Exit Function
Case bmFunkkrav.Klokkespil
    If InStr("40,41,50,51", DP2000Type) > 0 Then ErFunkTilladt = True : Exit Function
Case bmFunkkrav.Klokkekoncert
    If InStr("50,51", DP2000Type) > 0 Then ErFunkTilladt = True : Exit Function
End Select
ErFunkTilladt = False
End Function

End Module
