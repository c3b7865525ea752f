Module GenerelleFunktionerKlokkespil

''' <summary>
''' A note code is two characters: octave 0-9 or "A" for 10, then semitone from C as 0-9, "A" (10)
''' or "B" (11). E.g. "A7" gives "10G" and "49" gives "4A".
''' </summary>
Function Nodekode2Nodenavn(Nodekode As String) As String
' Ændre fra f.eks. A7 til 10G
Dim Nodenavn() As String = New String(11) {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}
Dim Oktav As String
Dim Node As String
Oktav = Mid(Nodekode, 1, 1)
If Oktav = "A" Then Oktav = "10"    ' I tilfælde af 2 oktaver end 0-9
Node = Mid(Nodekode, 2, 1)
If Node = "A" Then Node = "10"
If Node = "B" Then Node = "11"      ' I tilfælde af 12 noder end C-B
Node = Nodenavn(Str2Tal(Node))
Nodekode2Nodenavn = Oktav & Node
End Function

Function Nodenavn2Nodekode(Nodenavn As String) As String
' Ændre fra f.eks 10G til A7
Dim Nodeoktav() As String = New String(11) {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}
Dim Oktav As String
Dim Node As String
Dim I As Integer
Oktav = Mid(Nodenavn, 1, 1)
Node = Mid(Nodenavn, 2)
' The two-digit octave "10" must be checked before the single-character octave is used.
If Mid(Nodenavn, 1, 2) = "10" Then Oktav = "A" : Node = Mid(Nodenavn, 3) ' I tilfælde af - 2 oktaver end 0-9
For I = 0 To Nodeoktav.GetUpperBound(0)
    If Nodeoktav(I) = Node Then Exit For
Next
If I = 10 Then Node = "A" Else If I = 11 Then Node = "B" Else Node = Format(I, "0") ' I tilfælde af - flere oktaver
Nodenavn2Nodekode = Oktav & Node
End Function

''' <summary>
''' MIDI number = octave * 12 + semitone, e.g. 60 gives "50" and 127 gives "A7". Numbers of 132 or
''' more give a two-digit octave.
''' </summary>
Function NodeMidinr2Nodekode(Nodenr As Integer) As String
Dim Nodeoktav() As String = New String(11) {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}
Dim Oktav As String
Dim Node As Integer
Dim Nodenavn As String
Node = Nodenr \ 12          ' Find oktaven 
If Node = 10 Then Oktav = "A" Else Oktav = Format(Node, "0")    ' I tilfælde af 2 oktaver end 0-9
Node = Nodenr Mod 12         ' Find noden
If Node = 10 Then Nodenavn = "A" Else If Node = 11 Then Nodenavn = "B" Else Nodenavn = Format(Node, "0")    ' I tilfælde af 12 noder end C-B
NodeMidinr2Nodekode = Oktav & Nodenavn
End Function

''' <summary>
''' Inverse of NodeMidinr2Nodekode, e.g. "A7" = 10 * 12 + 7 = 127.
''' </summary>
Function Nodekode2NodeMidinr(Nodekode As String) As Integer
Dim Oktav As Integer
Dim Node As Integer
If Mid(Nodekode, 1, 1) = "A" Then Oktav = 10 Else Oktav = Str2Tal(Mid(Nodekode, 1, 1))
If Mid(Nodekode, 2, 1) = "A" Then Node = 10 Else If Mid(Nodekode, 2, 1) = "B" Then Node = 11 Else Node = Str2Tal(Mid(Nodekode, 2, 1))
Nodekode2NodeMidinr = Oktav * 12 + Node
End Function

End Module
