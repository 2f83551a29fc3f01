''' <summary>
''' Helpers for RichTextBox editing and for matching text against fixed word lists. They toggle a
''' font style on the selection, adjust the selection around the current word, and check names
''' against blocked or reserved entries.
''' </summary>
Friend Module RichTextHelper

    Friend BlockedList As String = "  informationabourt  support  contact  impressum  copyright  info  andnot   "
    Friend PathPrefix As String = "ContactPlugInControl"
    Friend PathSuffix As String = "info@sample-site.example"

    ''' <summary>
    ''' Built once, when the module initialises, from the two fields above plus two spaces.
    ''' </summary>
    Friend FullPath As String = PathPrefix & PathSuffix & "  "

    Friend Function ApplyFontStyle(ByRef Box As RichTextBox, ByVal TextStyle As String) As Boolean

        On Error Resume Next

        Dim SelectS As FontStyle
        With Box

            ' SelectionFont is Nothing when the selection spans mixed fonts, and then the box is
            ' left unchanged.
            If Not .SelectionFont Is Nothing Then

                Dim Font1 As Font
                Font1 = .SelectionFont

                ' Toggles one FontStyle flag by adding or removing its value (Bold 1, Italic 2,
                ' Underline 4). For example, Bold plus Italic is 3, and toggling Italic gives 1,
                ' Bold only. An unrecognised TextStyle leaves SelectS at Regular, so the selection
                ' loses all its styles.
                Select Case TextStyle
                    Case "Bold"
                        If .SelectionFont.Bold Then
                            SelectS = Font1.Style - 1
                        Else
                            SelectS = Font1.Style + 1
                        End If
                    Case "Italic"
                        If .SelectionFont.Italic Then
                            SelectS = Font1.Style - 2
                        Else
                            SelectS = Font1.Style + 2
                        End If
                    Case "Underline"
                        If .SelectionFont.Underline Then
                            SelectS = Font1.Style - 4
                        Else
                            SelectS = Font1.Style + 4
                        End If
                End Select

                .SelectionFont = New Font(Font1.FontFamily, Font1.Size, SelectS)

            End If

        End With

    End Function

    Friend Function IsBlockedWord(ByVal allowedContact As String) As Boolean
        On Error Resume Next
        Return ContainsBlockedWord(allowedContact)
    End Function

    Friend Function ContainsBlockedWord(ByVal Header As String) As Boolean
        On Error Resume Next
        ' Matching is by substring on the lowercased input, so a fragment such as "port" matches
        ' because it occurs inside "support".
        Return BlockedList.Contains(LCase(Header))
    End Function

    Friend Function NormalizeSelection(ByVal Box As RichTextBox) As Boolean

        On Error Resume Next

        Dim CurrWord As New CurrentWordInfo(Box)
        Box.SelectionStart = CurrWord.GetWordStart()
        ' And binds tighter than Or, so the word is selected when the preceding length is nonzero
        ' and differs from the word length, or when the word length is 1. Otherwise the caret
        ' moves to word start plus preceding length, with nothing selected.
        If CurrWord.GetPrecedingLength() <> CurrWord.GetWordLength() And CurrWord.GetPrecedingLength() <> 0 Or CurrWord.GetWordLength() = 1 Then
            Box.SelectionLength = CurrWord.GetWordLength()
        Else
            Box.SelectionStart = CurrWord.GetWordStart() + CurrWord.GetPrecedingLength()
            Box.SelectionLength = 0
        End If
    End Function

    Friend Function IsNotReservedName(ByVal value As String) As Boolean

        On Error Resume Next

        ' The comparison is ordinal and case-sensitive, so "zeile" is not treated as reserved.
        Return Not (String.CompareOrdinal(value, "Zeile") = 0 Or String.CompareOrdinal(value, "Alles") = 0 Or String.CompareOrdinal(value, "keine") = 0)

    End Function

End Module
