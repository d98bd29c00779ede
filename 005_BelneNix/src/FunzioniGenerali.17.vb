' Decides whether a text value is one of a fixed set of two-letter province codes, and answers
' True or False without throwing. The single function upper-cases its argument once and compares
' it by exact equality against a hard-coded list. Letter case therefore does not matter, but
' spacing and length do. No state is kept between calls, and nothing needs to be called first.
Partial Module FunzioniGenerali
    ''' <summary>
    ''' Returns True only when the argument, after upper-casing, equals one of the Case strings
    ''' exactly. Every accepting branch sets the same value, so adding or removing a code only means
    ''' adding or deleting a Case label. Example: "mi" becomes "MI" and returns True, while "MI "
    ''' with a trailing space, or "MIL", matches nothing and returns False.
    ''' </summary>
    Public Function ControllaCorrettezzaProvincia(ByVal ProvinciaTMP As String) As Boolean
        ' Starts from False so that the result is already a rejection before any comparison runs.
        ' The Select below only overwrites it, with True for a listed code or with False again in
        ' Case Else.
        ControllaCorrettezzaProvincia = False
        ' UCase is what makes lowercase or mixed-case input such as "Rm" acceptable, because every
        ' label below is written in capitals. No trimming is done, so callers must strip
        ' surrounding spaces themselves. A Nothing or empty argument matches no label and ends in
        ' Case Else, giving False.
        Select Case UCase(ProvinciaTMP)
            ' Labels are tested from top to bottom, but every accepting branch gives the same
            ' answer. Their order therefore carries no meaning, and the first match simply ends
            ' the search.
            Case "AG"
                ControllaCorrettezzaProvincia = True
            Case "AL"
                ControllaCorrettezzaProvincia = True
            Case "AN"
                ControllaCorrettezzaProvincia = True
            Case "AO"
                ControllaCorrettezzaProvincia = True
            Case "AQ"
                ControllaCorrettezzaProvincia = True
            Case "AR"
                ControllaCorrettezzaProvincia = True
            Case "AP"
                ControllaCorrettezzaProvincia = True
            Case "AT"
                ControllaCorrettezzaProvincia = True
            Case "AV"
                ControllaCorrettezzaProvincia = True
            Case "BA"
                ControllaCorrettezzaProvincia = True
            Case "BT"
                ControllaCorrettezzaProvincia = True
            Case "BL"
                ControllaCorrettezzaProvincia = True
            Case "BN"
                ControllaCorrettezzaProvincia = True
            Case "BG"
                ControllaCorrettezzaProvincia = True
            Case "BI"
                ControllaCorrettezzaProvincia = True
            Case "BO"
                ControllaCorrettezzaProvincia = True
            Case "BZ"
                ControllaCorrettezzaProvincia = True
            Case "BS"
                ControllaCorrettezzaProvincia = True
            Case "BR"
                ControllaCorrettezzaProvincia = True
            Case "CA"
                ControllaCorrettezzaProvincia = True
            Case "CL"
                ControllaCorrettezzaProvincia = True
            Case "CB"
                ControllaCorrettezzaProvincia = True
            Case "CI"
                ControllaCorrettezzaProvincia = True
            Case "CE"
                ControllaCorrettezzaProvincia = True
            Case "CT"
                ControllaCorrettezzaProvincia = True
            Case "CZ"
                ControllaCorrettezzaProvincia = True
            Case "CH"
                ControllaCorrettezzaProvincia = True
            Case "CO"
                ControllaCorrettezzaProvincia = True
            Case "CS"
                ControllaCorrettezzaProvincia = True
            Case "CR"
                ControllaCorrettezzaProvincia = True
            Case "KR"
                ControllaCorrettezzaProvincia = True
            Case "CN"
                ControllaCorrettezzaProvincia = True
            Case "EN"
                ControllaCorrettezzaProvincia = True
            Case "FM"
                ControllaCorrettezzaProvincia = True
            Case "FE"
                ControllaCorrettezzaProvincia = True
            Case "FI"
                ControllaCorrettezzaProvincia = True
            Case "FG"
                ControllaCorrettezzaProvincia = True
            ' Two labels share this branch, so both "FC" and "FO" are accepted. Dropping only one
            ' of them means editing this line rather than deleting a whole Case.
            Case "FC", "FO"
                ControllaCorrettezzaProvincia = True
            Case "FR"
                ControllaCorrettezzaProvincia = True
            Case "GE"
                ControllaCorrettezzaProvincia = True
            Case "GO"
                ControllaCorrettezzaProvincia = True
            Case "GR"
                ControllaCorrettezzaProvincia = True
            Case "IM"
                ControllaCorrettezzaProvincia = True
            Case "IS"
                ControllaCorrettezzaProvincia = True
            Case "SP"
                ControllaCorrettezzaProvincia = True
            Case "LT"
                ControllaCorrettezzaProvincia = True
            Case "LE"
                ControllaCorrettezzaProvincia = True
            Case "LC"
                ControllaCorrettezzaProvincia = True
            Case "LI"
                ControllaCorrettezzaProvincia = True
            Case "LO"
                ControllaCorrettezzaProvincia = True
            Case "LU"
                ControllaCorrettezzaProvincia = True
            Case "MC"
                ControllaCorrettezzaProvincia = True
            Case "MN"
                ControllaCorrettezzaProvincia = True
            Case "MS"
                ControllaCorrettezzaProvincia = True
            Case "MT"
                ControllaCorrettezzaProvincia = True
            Case "ME"
                ControllaCorrettezzaProvincia = True
            Case "MI"
                ControllaCorrettezzaProvincia = True
            Case "MO"
                ControllaCorrettezzaProvincia = True
            Case "MB"
                ControllaCorrettezzaProvincia = True
            Case "NA"
                ControllaCorrettezzaProvincia = True
            Case "NO"
                ControllaCorrettezzaProvincia = True
            Case "NU"
                ControllaCorrettezzaProvincia = True
            Case "OT"
                ControllaCorrettezzaProvincia = True
            Case "OR"
                ControllaCorrettezzaProvincia = True
            Case "PD"
                ControllaCorrettezzaProvincia = True
            Case "PA"
                ControllaCorrettezzaProvincia = True
            Case "PR"
                ControllaCorrettezzaProvincia = True
            Case "PV"
                ControllaCorrettezzaProvincia = True
            Case "PG"
                ControllaCorrettezzaProvincia = True
            ' As with the shared branch above, "PU" and "PS" are both accepted here. Removing one
            ' of them means editing this label list, not the assignment.
            Case "PU", "PS"
                ControllaCorrettezzaProvincia = True
            Case "PE"
                ControllaCorrettezzaProvincia = True
            Case "PC"
                ControllaCorrettezzaProvincia = True
            Case "PI"
                ControllaCorrettezzaProvincia = True
            Case "PT"
                ControllaCorrettezzaProvincia = True
            Case "PN"
                ControllaCorrettezzaProvincia = True
            Case "PZ"
                ControllaCorrettezzaProvincia = True
            Case "PO"
                ControllaCorrettezzaProvincia = True
            Case "RG"
                ControllaCorrettezzaProvincia = True
            Case "RA"
                ControllaCorrettezzaProvincia = True
            Case "RC"
                ControllaCorrettezzaProvincia = True
            Case "RE"
                ControllaCorrettezzaProvincia = True
            Case "RI"
                ControllaCorrettezzaProvincia = True
            Case "RN"
                ControllaCorrettezzaProvincia = True
            Case "RM"
                ControllaCorrettezzaProvincia = True
            Case "RO"
                ControllaCorrettezzaProvincia = True
            Case "SA"
                ControllaCorrettezzaProvincia = True
            Case "VS"
                ControllaCorrettezzaProvincia = True
            Case "SS"
                ControllaCorrettezzaProvincia = True
            Case "SV"
                ControllaCorrettezzaProvincia = True
            Case "SI"
                ControllaCorrettezzaProvincia = True
            Case "SR"
                ControllaCorrettezzaProvincia = True
            Case "SO"
                ControllaCorrettezzaProvincia = True
            ' Codes are not kept in alphabetical order, for example this one sits between "SO" and
            ' "TA". Search the whole list for an existing label before adding a code, so the same
            ' string does not appear twice; a duplicate would be harmless but misleading.
            Case "SU"
                ControllaCorrettezzaProvincia = True
            Case "TA"
                ControllaCorrettezzaProvincia = True
            Case "TE"
                ControllaCorrettezzaProvincia = True
            Case "TR"
                ControllaCorrettezzaProvincia = True
            Case "TO"
                ControllaCorrettezzaProvincia = True
            Case "OG"
                ControllaCorrettezzaProvincia = True
            Case "TP"
                ControllaCorrettezzaProvincia = True
            Case "TN"
                ControllaCorrettezzaProvincia = True
            Case "TV"
                ControllaCorrettezzaProvincia = True
            Case "TS"
                ControllaCorrettezzaProvincia = True
            Case "UD"
                ControllaCorrettezzaProvincia = True
            Case "VA"
                ControllaCorrettezzaProvincia = True
            Case "VE"
                ControllaCorrettezzaProvincia = True
            Case "VB"
                ControllaCorrettezzaProvincia = True
            Case "VC"
                ControllaCorrettezzaProvincia = True
            Case "VR"
                ControllaCorrettezzaProvincia = True
            Case "VV"
                ControllaCorrettezzaProvincia = True
            Case "VI"
                ControllaCorrettezzaProvincia = True
            Case "VT"
                ControllaCorrettezzaProvincia = True
            ' Any text not listed ends up here, including strings longer or shorter than two
            ' characters, digits, and codes with stray spaces. Repeating the False default makes
            ' the rejection path explicit inside the Select, so the function never returns
            ' anything but a definite Boolean.
            Case Else
                ControllaCorrettezzaProvincia = False
        End Select

    End Function
End Module
