''' <summary>
''' Applies the colour scheme held in PubData.Farver to a form and to the controls on it, and moves
''' a hardware output number between PubData.HW.Udgang and a ComboBox. Every colour string goes
''' through SaetFarve, and SaetKontrolFarve picks the scheme entry from each control's type name.
''' UdgangFraCbo expects text in the "NN Navn" form that UdfyldCboUdgang writes.
''' </summary>
Module GenerelleFunktionerForm

''' <summary>
''' Entry 0 colours the form. The loops then reach top-level controls and at most two levels of
''' nested GroupBoxes. Controls inside other containers, or deeper groups, keep their colours.
''' </summary>
Public Sub SaetKontrolFarver(ByRef Frm As Form)
Dim Kontrol As Control
Dim Kontrol2 As Control
Dim Kontrol3 As Control

' Sæt farve på formens baggrund og forgrund
Frm.BackColor = SaetFarve(PubData.Farver(0).BackColor)
Frm.ForeColor = SaetFarve(PubData.Farver(0).ForeColor)
' Gennemløb alle kontroller
For Each Kontrol In Frm.Controls
SaetKontrolFarve(Kontrol)
' Sæt farver på kontroller i En GroupBox
If UCase(Kontrol.GetType.Name) = "GROUPBOX" Then
    For Each Kontrol2 In Kontrol.Controls
    SaetKontrolFarve(Kontrol2)
    ' Sæt farver på kontroller i En GroupBox - Gennemløb - 2. niveau
    If UCase(Kontrol2.GetType.Name) = "GROUPBOX" Then
        For Each Kontrol3 In Kontrol2.Controls
        SaetKontrolFarve(Kontrol3)
        Next
    End If 'Sæt farver på kontroller i En GroupBox - Gennemløb - 2. niveau
    Next
End If 'Sæt farver på kontroller i En GroupBox
Next
End Sub

''' <summary>
''' Matching uses the upper-cased runtime type name, so a subclass with another name is left alone.
''' The entries used are: 1 for buttons, 6 for the button named BTNSTOPALT, 2 for group boxes, 3 for
''' labels, 4 for list boxes and list views, and 5 for rich text boxes.
''' </summary>
Public Sub SaetKontrolFarve(ByRef Kontrol As Control)
Select Case UCase(Kontrol.GetType.Name)
Case "BUTTON"
    If UCase(Kontrol.Name) = "BTNSTOPALT" Then
        Kontrol.BackColor = SaetFarve(PubData.Farver(6).BackColor)
        Kontrol.ForeColor = SaetFarve(PubData.Farver(6).ForeColor)
        ' FlatAppearance colours only show when the button's FlatStyle is Flat.
        CType(Kontrol, Button).FlatAppearance.MouseOverBackColor = SaetFarve(PubData.Farver(6).MouseBackColor)
    Else
        Kontrol.BackColor = SaetFarve(PubData.Farver(1).BackColor)
        Kontrol.ForeColor = SaetFarve(PubData.Farver(1).ForeColor)
        CType(Kontrol, Button).FlatAppearance.CheckedBackColor = SaetFarve(PubData.Farver(1).MouseBackColor)
        CType(Kontrol, Button).FlatAppearance.MouseOverBackColor = SaetFarve(PubData.Farver(1).MouseBackColor)
    End If
Case "GROUPBOX"
    Kontrol.BackColor = SaetFarve(PubData.Farver(2).BackColor)
    Kontrol.ForeColor = SaetFarve(PubData.Farver(2).ForeColor)
Case "LABEL"
    Kontrol.BackColor = SaetFarve(PubData.Farver(3).BackColor)
    Kontrol.ForeColor = SaetFarve(PubData.Farver(3).ForeColor)
Case "LISTBOX"
    Kontrol.BackColor = SaetFarve(PubData.Farver(4).BackColor)
    Kontrol.ForeColor = SaetFarve(PubData.Farver(4).ForeColor)
Case "LISTVIEW"
    Kontrol.BackColor = SaetFarve(PubData.Farver(4).BackColor)
    Kontrol.ForeColor = SaetFarve(PubData.Farver(4).ForeColor)
Case "RICHTEXTBOX"
    Kontrol.BackColor = SaetFarve(PubData.Farver(5).BackColor)
    Kontrol.ForeColor = SaetFarve(PubData.Farver(5).ForeColor)
End Select
End Sub

''' <summary>
''' A string starting with a digit is read as "R,G,B", so "255,128,0" gives orange. It must have at
''' least three parts that CInt accepts. Any other string is passed to Color.FromName as a colour
''' name, such as "Red".
''' </summary>
Public Function SaetFarve(ByVal Farve As String) As Color
If IsNumeric(Mid(Farve, 1, 1)) Then
    Dim F As String() = Split(Farve, ",")
    SaetFarve = Color.FromArgb(CInt(F(0)), CInt(F(1)), CInt(F(2)))
Else
    SaetFarve = Color.FromName(Farve)
End If
End Function

Public Sub UdfyldCboUdgang(ByRef cbo As ComboBox, Udgang As Integer)
Dim I As Integer
Dim Tekst As String
cbo.Items.Clear()
cbo.Text = ""
' With no outputs the combo is left empty with blank text.
If PubData.HW.Udgang Is Nothing Then
Else
    For I = PubData.HW.Udgang.GetLowerBound(0) To PubData.HW.Udgang.GetUpperBound(0)
    ' Output Nr 3 named "Klokke" becomes "03 Klokke".
    Tekst = Format(PubData.HW.Udgang(I).Nr, "00") & " " & PubData.HW.Udgang(I).Navn
    cbo.Items.Add(Tekst)
    ' The first entry is preselected, then replaced by an entry whose Nr equals Udgang. If several
    ' match, the last one wins.
    If I = PubData.HW.Udgang.GetLowerBound(0) Or PubData.HW.Udgang(I).Nr = Udgang Then cbo.Text = Tekst
    Next
End If
End Sub

Public Function UdgangFraCbo(ByRef cbo As ComboBox) As Integer
Dim Linie As String()
' Only the text before the first space reaches Str2Tal, so "03 Klokke" yields Str2Tal("03").
Linie = Split(cbo.Text, " ", 2)
UdgangFraCbo = Str2Tal(Linie(0))
End Function

End Module
