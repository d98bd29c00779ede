' Decides whether a web-service user code is on a fixed, hard-coded block list. The single
' function takes the code as a string and answers True only when it equals one of the literal
' codes in its Select Case. Anything else, including an empty string or Nothing, yields False. The
' list holds two lengths of code: 23-character ones sharing one common prefix and 15-character
' ones sharing another. Both kinds are checked the same way. No state is kept and nothing needs
' calling first, so the answer depends only on the argument and on the literals compiled into the
' method.
Imports System.Net.Mail
Imports System.Web

Imports BelneNix.ModuloDistinta
Imports BelneNix.ModuloPlafondAutomatico
Imports System.Security.Cryptography

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns True when CodiceUtenteWebService equals one of the listed literals, otherwise False.
    ''' The set is compiled into the source, with no configuration file, cache or database lookup.
    ''' Adding or removing a blocked code means editing this Select Case and rebuilding. The
    ''' function has no side effects, so callers can invoke it as often as they like and in any
    ''' order.
    ''' </summary>
    Public Function UtenteXPlainDaBloccare(CodiceUtenteWebService As String) As Boolean
        ' A String Select Case compares using the project's Option Compare setting. Under the
        ' default Binary mode letter case matters, so a code with a lower-case "a" where the list
        ' has "A" would not match. Nothing is compared as an empty string, which no Case holds, so
        ' a missing code returns False rather than throwing.
        Select Case CodiceUtenteWebService
            ' Long-form codes are 23 characters and all begin with the same 16 characters. For
            ' example, "0000001A0097030A0109237" matches this Case. The same text with a trailing
            ' space, or missing its final digit, matches nothing and ends in Case Else.
            Case "0000001A0097030A0109237" '11/05/2017
                Return True
            Case "0000001A0097030A0121693" '21/11/2017
                Return True
            Case "0000001A0097030A0122080" '21/11/2017
                Return True

            ' Short-form codes are 15 characters. Matching is on the whole string, so a longer
            ' code that merely starts with one of these does not match. Callers must pass the code
            ' exactly as stored, already trimmed.
            Case "0000214A0073010" '2017-07-25
                Return True
            Case "0000214A0060367" '2017-07-25
                Return True
            Case "0000214A0028294" '2017-07-25
                Return True
            Case "0000001A0097030A0101373" '2017-07-25
                Return True
            Case "0000001A0097030A0103444" '2017-07-25
                Return True
            Case "0000214A0072913" '2017-07-25
                Return True
            Case "0000214A0027055" '2017-07-25
                Return True
            Case "0000214A0029187" '2017-07-25
                Return True
            Case "0000214A0030452" '2017-07-25
                Return True
            Case "0000214A0031344" '2017-07-25
                Return True
            Case "0000214A0031620" '2017-07-25
                Return True
            Case "0000214A0027600" '2017-07-25
                Return True
            Case "0000214A0033133" '2017-07-25
                Return True

            ' Long and short codes are mixed freely from here on. The order of the Case lines
            ' carries no meaning, because every branch returns the same value.
            Case "0000001A0097030A0104422" '02/01/2018
                Return True
            Case "0000001A0097030A0104595" '02/01/2018
                Return True

            Case "0000001A0097030A0105010" '30/01/2018
                Return True
            Case "0000001A0097030A0105414" '06/02/2018
                Return True
            Case "0000214A0076785" '22/02/2018
                Return True
            Case "0000214A0036906" '22/02/2018
                Return True
            Case "0000214A0036487" '22/02/2018
                Return True
            Case "0000214A0035345" '22/02/2018
                Return True
            Case "0000214A0038649" '22/02/2018
                Return True
            Case "0000214A0078431" '30/03/2018
                Return True
            Case "0000214A0042585" '30/03/2018
                Return True
            Case "0000214A0042793" '02/04/2018
                Return True
            ' Only the literal decides the result. The trailing comments beside the other entries
            ' are notes and have no effect on whether a code is blocked.
            Case "0000001A0097030A0108556"
                Return True
            Case "0000214A0043499" '02/04/2018
                Return True
            Case "0000001A0097030A0109579" '02/04/2018
                Return True
            Case "0000214A0082179" '02/04/2018
                Return True
            Case "0000214A0081438" '02/04/2018
                Return True
            Case "0000214A0044499" '02/04/2018
                Return True
            Case "0000214A0047730" '02/04/2018
                Return True
            Case "0000214A0048027" '02/04/2018
                Return True
            Case "0000214A0051404" '02/04/2018
                Return True
            Case "0000001A0097030A0110971" '02/04/2018
                Return True
            Case "0000001A0097030A0111233" '02/04/2018
                Return True
            Case "0000001A0097030A0111699" '23/05/2018
                Return True
            Case "0000001A0097030A0111973" '23/05/2018
                Return True
            Case "0000001A0097030A0111942" '23/05/2018
                Return True
            Case "0000001A0097030A0112180" '23/05/2018
                Return True
            Case "0000214A0051290" '23/05/2018
                Return True
            Case "0000214A0050530" '23/05/2018
                Return True
            Case "0000001A0097030A0113105" '23/05/2018
                Return True
            Case "0000001A0097030A0114576" '23/05/2018
                Return True
            Case "0000214A0087022" '23/05/2018
                Return True
            Case "0000214A0055751" '23/05/2018
                Return True
            Case "0000214A0055734" '23/05/2018
                Return True
            Case "0000214A0051791" '23/05/2018
                Return True
            Case "0000214A0055079" '23/05/2018
                Return True
            Case "0000214A0058094" '23/05/2018
                Return True
            Case "0000001A0097030A0116342" '23/05/2018
                Return True
            Case "0000214A0087962" '23/05/2018
                Return True
            Case "0000214A0089652" '23/05/2018
                Return True
            Case "0000214A0060127" '23/05/2018
                Return True
            Case "0000214A0089817" '23/05/2018
                Return True
            Case "0000214A0091215" '23/05/2018
                Return True
            Case "0000001A0097030A0119034" '23/05/2018
                Return True
            Case "0000214A0093587" '23/05/2018
                Return True
            Case "0000214A0062881" '23/05/2018
                Return True
            Case "0000214A0063935" '23/05/2018
                Return True
            Case "0000214A0064953" '23/05/2018
                Return True
            Case "0000001A0097030A0119284" '23/05/2018
                Return True
            Case "0000001A0097030A0119015" '23/05/2018
                Return True
            Case "0000001A0097030A0119844" '23/05/2018
                Return True
            Case "0000001A0097030A0120093" '23/05/2018
                Return True
            Case "0000001A0097030A0120145" '23/05/2018
                Return True
            Case "0000001A0097030A0120307" '23/05/2018
                Return True
            Case "0000214A0095783" '23/05/2018
                Return True
            Case "0000214A0095292" '23/05/2018
                Return True
            Case "0000214A0095199" '23/05/2018
                Return True
            Case "0000214A0065934" '23/05/2018
                Return True
            Case "0000214A0063833" '23/05/2018
                Return True
            Case "0000214A0016253" '23/05/2018
                Return True
            Case "0000214A0015239" '23/05/2018
                Return True
            Case "0000214A0015247" '23/05/2018
                Return True
            Case "0000214A0014242" '23/05/2018
                Return True
            Case "0000214A0014098" '23/05/2018
                Return True
            Case "0000214A0096783" '23/05/2018
                Return True
            Case "0000001A0097030A0120757" '23/05/2018
                Return True
            Case "0000001A0097030A0121476" '23/05/2018
                Return True
            Case "0000001A0097030A0121466" '23/05/2018
                Return True
            Case "0000214A0086469" '23/05/2018
                Return True
            ' A literal written twice would only ever reach its first Case. Since every branch
            ' returns True, a duplicate changes no result. Unblocking a code therefore means
            ' removing every line that holds it.
            Case "0000214A0016759" '03/03/2021
                Return True
            Case "0000214A0016682" '03/03/2021
                Return True
            Case "0000214A0016913" '03/03/2021
                Return True
            Case "0000214A0017254" '03/03/2021
                Return True
            Case "0000214A0017831" '03/03/2021
                Return True
            Case "0000214A0018140" '03/03/2021
                Return True
            Case "0000214A0019336" '03/03/2021
                Return True
            Case "0000214A0066528" '03/03/2021
                Return True
            Case "0000001A0097030A0098453" '03/03/2021
                Return True
            Case "0000001A0097030A0098932" '03/03/2021
                Return True
            Case "0000214A0021474" '03/03/2021
                Return True
            Case "0000214A0025041" '03/03/2021
                Return True
            Case "0000001A0097030A0122796" '03/03/2021
                Return True
            Case "0000001A0097030A0100375" '03/03/2021
                Return True
            Case "0000214A0071144" '03/03/2021
                Return True
            Case "0000001A0097030A0099888" '03/03/2021
                Return True
            Case "0000214A0070755" '03/03/2021
                Return True
            Case "0000214A0070729" '03/03/2021
                Return True
            Case "0000214A0022463" '03/03/2021
                Return True
            Case "0000214A0020643" '03/03/2021
                Return True
            Case "0000214A0020618" '03/03/2021
                Return True
            Case "0000001A0097030A0123679" '03/03/2021
                Return True
            Case "0000001A0097030A0124307" '03/03/2021
                Return True
            Case "0000001A0097030A0124561" '03/03/2021
                Return True
            Case "0000001A0097030A0125312" '03/03/2021
                Return True
            Case "0000214A0026205" '03/03/2021
                Return True
            Case "0000214A0037294" '03/03/2021
                Return True
            Case "0000001A0097030A0109872" '03/03/2021
                Return True
            Case "0000001A0097030A0110970" '03/03/2021
                Return True
            Case "0000001A0097030A0113926" '03/03/2021
                Return True
            Case "0000214A0018269" '03/03/2021
                Return True
            Case "0000214A0055321" '03/03/2021
                Return True
            Case "0000214A0081092" '03/03/2021
                Return True
            Case "0000214A0021370" '03/03/2021
                Return True
            Case "0000214A0072030" '03/03/2021
                Return True
            Case "0000214A0019009" '03/03/2021
                Return True
            Case "0000214A0021371" '03/03/2021
                Return True
            Case "0000214A0042691" '03/03/2021
                Return True
            Case "0000214A0094546" '03/03/2021
                Return True
            Case "0000214A0095320" '03/03/2021
                Return True
            Case "0000214A0062860" '03/03/2021
                Return True
            Case "0000214A0083141" '03/03/2021
                Return True
            Case "0000214A0053592" '03/03/2021
                Return True
            Case "0000214A0018451" '03/03/2021
                Return True
            Case "0000001A0097030A0106050" '03/03/2021
                Return True
            Case "0000214A0034365" '03/03/2021
                Return True

            ' Every input not listed above, including empty strings, Nothing, near-misses and
            ' codes in the wrong letter case, is treated as not blocked.
            Case Else
                ' The False result is the default for any unknown code. A code missing from the
                ' list is allowed through rather than refused.
                Return False
        End Select

    End Function

End Module
