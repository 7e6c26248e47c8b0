Imports System.IO.Ports

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Fills ARWriteTitleData(0) through ARWriteTitleData(19) with one entry per memory bank, each
    ''' a one-letter bank code followed by a title. Banks 0 to 9 use A to J, and banks 10 to 19 use
    ''' a to j. The array must have at least twenty slots. Every slot is overwritten on each call,
    ''' so no entry from an earlier call is kept. The method reads the Text of the form's title
    ''' boxes, so it has to run on the thread that owns the form.
    ''' </summary>
    Private Sub ARWriteTitleDataMake()
        ' Only exact matches count as blank: the empty string, or a run of one to eight spaces.
        ' Each of the twenty blocks below follows the same pattern. A change to one must be made
        ' to all of them so that the array index, the code letter and the default name stay in
        ' step.
        Select Case Bank0Title.Text
            ' A blank title becomes "BANK-" plus the code letter, with the code letter in front of
            ' that. "ABANK-A" is therefore seven characters: the code A, then the default name
            ' BANK-A.
            Case ""
                ' The Select expression is read once and compared with each Case until one
                ' matches. The nine blank literals all differ, so at most one of them can match,
                ' and each one stores the same seven-character string. Under Visual Basic string
                ' comparison a Nothing value also equals the empty string, so a title box whose
                ' Text is Nothing ends up here too, not in Case Else.
                ARWriteTitleData(0) = "ABANK-A"
            Case " "
                ' A single space is a separate Case value from the empty string. Visual Basic
                ' string equality does not trim, so only the exact run lengths listed here fall
                ' back to the default.
                ARWriteTitleData(0) = "ABANK-A"
            Case "  "
                ARWriteTitleData(0) = "ABANK-A"
            Case "   "
                ARWriteTitleData(0) = "ABANK-A"
            Case "    "
                ARWriteTitleData(0) = "ABANK-A"
            Case "     "
                ARWriteTitleData(0) = "ABANK-A"
            Case "      "
                ARWriteTitleData(0) = "ABANK-A"
            Case "       "
                ARWriteTitleData(0) = "ABANK-A"
            Case "        "
                ' Eight spaces is the longest run matched. Whichever Option Compare setting
                ' applies only affects how letter case is compared, so these space-only matches
                ' behave the same under Binary or Text.
                ARWriteTitleData(0) = "ABANK-A"
            ' Anything else is sent exactly as typed, with no trimming and no change of length,
            ' after the code letter. "AIR" gives "AAIR", and " FM" gives "A FM" with its leading
            ' space kept. Nine spaces give "A" followed by nine spaces, not the default. Tabs and
            ' other white space do not count as blank either.
            Case Else
                ' Text is read again here rather than reused from the Select expression, and
                ' nothing in this method changes the box between the two reads. The + on two
                ' Strings concatenates, so the entry is one character longer than the typed title.
                ' This method applies no upper limit to that length.
                ARWriteTitleData(0) = "A" + Bank0Title.Text
        End Select
        ' Index and letter advance together: bank n takes the n-th letter of A to J, here index 1
        ' and code B.
        Select Case Bank1Title.Text
            Case ""
                ' A trace for index 1: an empty box gives "BBANK-B". That is seven characters
                ' whose first and last letters are both B, the same shape as index 0 with the
                ' letter moved one step along.
                ARWriteTitleData(1) = "BBANK-B"
            Case " "
                ARWriteTitleData(1) = "BBANK-B"
            Case "  "
                ARWriteTitleData(1) = "BBANK-B"
            Case "   "
                ARWriteTitleData(1) = "BBANK-B"
            Case "    "
                ARWriteTitleData(1) = "BBANK-B"
            Case "     "
                ARWriteTitleData(1) = "BBANK-B"
            Case "      "
                ARWriteTitleData(1) = "BBANK-B"
            Case "       "
                ARWriteTitleData(1) = "BBANK-B"
            Case "        "
                ARWriteTitleData(1) = "BBANK-B"
            Case Else
                ' For index 1, typing "FM" gives "BFM". The code letter is the first character of
                ' the entry in every branch, so the bank can be read from an entry's first
                ' character alone.
                ARWriteTitleData(1) = "B" + Bank1Title.Text
        End Select
        Select Case Bank2Title.Text
            Case ""
                ' Index 2 takes C, the third letter, because A sits at index 0. Index n therefore
                ' maps to the letter n places after A for n from 0 to 9.
                ARWriteTitleData(2) = "CBANK-C"
            Case " "
                ARWriteTitleData(2) = "CBANK-C"
            Case "  "
                ARWriteTitleData(2) = "CBANK-C"
            Case "   "
                ARWriteTitleData(2) = "CBANK-C"
            Case "    "
                ARWriteTitleData(2) = "CBANK-C"
            Case "     "
                ARWriteTitleData(2) = "CBANK-C"
            Case "      "
                ARWriteTitleData(2) = "CBANK-C"
            Case "       "
                ARWriteTitleData(2) = "CBANK-C"
            Case "        "
                ARWriteTitleData(2) = "CBANK-C"
            Case Else
                ' A custom entry keeps the typed text's own letter case. For example, "c" typed
                ' into this box gives "Cc", and this method does not change upper or lower case
                ' anywhere.
                ARWriteTitleData(2) = "C" + Bank2Title.Text
        End Select
        Select Case Bank3Title.Text
            Case ""
                ' Index 3 uses D. The default name repeats the code letter, so a blank box here
                ' gives exactly "DBANK-D".
                ARWriteTitleData(3) = "DBANK-D"
            Case " "
                ARWriteTitleData(3) = "DBANK-D"
            Case "  "
                ARWriteTitleData(3) = "DBANK-D"
            Case "   "
                ARWriteTitleData(3) = "DBANK-D"
            Case "    "
                ARWriteTitleData(3) = "DBANK-D"
            Case "     "
                ARWriteTitleData(3) = "DBANK-D"
            Case "      "
                ARWriteTitleData(3) = "DBANK-D"
            Case "       "
                ARWriteTitleData(3) = "DBANK-D"
            Case "        "
                ARWriteTitleData(3) = "DBANK-D"
            Case Else
                ' If the array had only three slots, this assignment would raise
                ' IndexOutOfRangeException after indexes 0 to 2 had already been overwritten. The
                ' array would be left partly updated, and the exception would end the method
                ' before the later banks.
                ARWriteTitleData(3) = "D" + Bank3Title.Text
        End Select
        Select Case Bank4Title.Text
            Case ""
                ARWriteTitleData(4) = "EBANK-E"
            Case " "
                ARWriteTitleData(4) = "EBANK-E"
            Case "  "
                ARWriteTitleData(4) = "EBANK-E"
            Case "   "
                ARWriteTitleData(4) = "EBANK-E"
            Case "    "
                ' Index 4 uses code E. A box holding four spaces matches the Case just above and
                ' gives "EBANK-E", the same as an empty box.
                ARWriteTitleData(4) = "EBANK-E"
            Case "     "
                ARWriteTitleData(4) = "EBANK-E"
            Case "      "
                ARWriteTitleData(4) = "EBANK-E"
            Case "       "
                ARWriteTitleData(4) = "EBANK-E"
            Case "        "
                ARWriteTitleData(4) = "EBANK-E"
            Case Else
                ' Digits and symbols pass through unchanged, so a title "101.5" gives "E101.5",
                ' which is six characters.
                ARWriteTitleData(4) = "E" + Bank4Title.Text
        End Select
        Select Case Bank5Title.Text
            Case ""
                ' Index 5 uses F, the letter five places after A.
                ARWriteTitleData(5) = "FBANK-F"
            Case " "
                ARWriteTitleData(5) = "FBANK-F"
            Case "  "
                ARWriteTitleData(5) = "FBANK-F"
            Case "   "
                ARWriteTitleData(5) = "FBANK-F"
            Case "    "
                ARWriteTitleData(5) = "FBANK-F"
            Case "     "
                ARWriteTitleData(5) = "FBANK-F"
            Case "      "
                ARWriteTitleData(5) = "FBANK-F"
            Case "       "
                ARWriteTitleData(5) = "FBANK-F"
            Case "        "
                ARWriteTitleData(5) = "FBANK-F"
            Case Else
                ' A title with a trailing space, such as "FM ", is not all spaces, so it is kept
                ' as "FFM " with the trailing space.
                ARWriteTitleData(5) = "F" + Bank5Title.Text
        End Select
        Select Case Bank6Title.Text
            Case ""
                ' If ARWriteTitleData itself were Nothing, the first assignment at index 0 would
                ' already raise NullReferenceException, and no slot, this one included, would be
                ' written.
                ARWriteTitleData(6) = "GBANK-G"
            Case " "
                ARWriteTitleData(6) = "GBANK-G"
            Case "  "
                ARWriteTitleData(6) = "GBANK-G"
            Case "   "
                ARWriteTitleData(6) = "GBANK-G"
            Case "    "
                ARWriteTitleData(6) = "GBANK-G"
            Case "     "
                ARWriteTitleData(6) = "GBANK-G"
            Case "      "
                ARWriteTitleData(6) = "GBANK-G"
            Case "       "
                ARWriteTitleData(6) = "GBANK-G"
            Case "        "
                ARWriteTitleData(6) = "GBANK-G"
            Case Else
                ' Leading and trailing spaces around other text both survive: " News " gives "G
                ' News ", which is seven characters.
                ARWriteTitleData(6) = "G" + Bank6Title.Text
        End Select
        Select Case Bank7Title.Text
            Case ""
                ' Index 7 maps to H, seven places after A. The defaults differ only in their
                ' letter, so every blank bank still gets its own distinct entry.
                ARWriteTitleData(7) = "HBANK-H"
            Case " "
                ARWriteTitleData(7) = "HBANK-H"
            Case "  "
                ARWriteTitleData(7) = "HBANK-H"
            Case "   "
                ARWriteTitleData(7) = "HBANK-H"
            Case "    "
                ARWriteTitleData(7) = "HBANK-H"
            Case "     "
                ARWriteTitleData(7) = "HBANK-H"
            Case "      "
                ARWriteTitleData(7) = "HBANK-H"
            Case "       "
                ARWriteTitleData(7) = "HBANK-H"
            Case "        "
                ARWriteTitleData(7) = "HBANK-H"
            Case Else
                ' The order of the blank Cases does not change the result, because a string equals
                ' one of the nine blank literals or none of them. Visual Basic requires Case Else
                ' to come last.
                ARWriteTitleData(7) = "H" + Bank7Title.Text
        End Select
        Select Case Bank8Title.Text
            Case ""
                ' Index 8 uses I. In this block, as in every block, a blank box produces a
                ' seven-character entry however many spaces were typed.
                ARWriteTitleData(8) = "IBANK-I"
            Case " "
                ARWriteTitleData(8) = "IBANK-I"
            Case "  "
                ARWriteTitleData(8) = "IBANK-I"
            Case "   "
                ARWriteTitleData(8) = "IBANK-I"
            Case "    "
                ARWriteTitleData(8) = "IBANK-I"
            Case "     "
                ARWriteTitleData(8) = "IBANK-I"
            Case "      "
                ARWriteTitleData(8) = "IBANK-I"
            Case "       "
                ARWriteTitleData(8) = "IBANK-I"
            Case "        "
                ARWriteTitleData(8) = "IBANK-I"
            Case Else
                ARWriteTitleData(8) = "I" + Bank8Title.Text
        End Select
        Select Case Bank9Title.Text
            Case ""
                ' Index 9 is J, nine places after A, and it closes the upper-case half of the
                ' array.
                ARWriteTitleData(9) = "JBANK-J"
            Case " "
                ARWriteTitleData(9) = "JBANK-J"
            Case "  "
                ARWriteTitleData(9) = "JBANK-J"
            Case "   "
                ARWriteTitleData(9) = "JBANK-J"
            Case "    "
                ARWriteTitleData(9) = "JBANK-J"
            Case "     "
                ARWriteTitleData(9) = "JBANK-J"
            Case "      "
                ARWriteTitleData(9) = "JBANK-J"
            Case "       "
                ARWriteTitleData(9) = "JBANK-J"
            Case "        "
                ARWriteTitleData(9) = "JBANK-J"
            Case Else
                ' A ten-character title here gives an eleven-character entry, because the code
                ' letter adds exactly one character.
                ARWriteTitleData(9) = "J" + Bank9Title.Text
        End Select
        ' From bank 10 on, the codes switch to lower case. Bank 10 is "a", not "K", and its
        ' default is "aBANK-a". The lower-case letters are distinct codes, so their case must be
        ' kept exactly.
        Select Case Bank10Title.Text
            Case ""
                ' For the lower-case half, the letter is the index minus ten places after a. Here
                ' 10 - 10 = 0, which gives a.
                ARWriteTitleData(10) = "aBANK-a"
            Case " "
                ARWriteTitleData(10) = "aBANK-a"
            Case "  "
                ARWriteTitleData(10) = "aBANK-a"
            Case "   "
                ARWriteTitleData(10) = "aBANK-a"
            Case "    "
                ARWriteTitleData(10) = "aBANK-a"
            Case "     "
                ARWriteTitleData(10) = "aBANK-a"
            Case "      "
                ARWriteTitleData(10) = "aBANK-a"
            Case "       "
                ARWriteTitleData(10) = "aBANK-a"
            Case "        "
                ARWriteTitleData(10) = "aBANK-a"
            Case Else
                ' A typed title such as "AIR" gives "aAIR". The lower-case code is followed by
                ' whatever case the user typed.
                ARWriteTitleData(10) = "a" + Bank10Title.Text
        End Select
        Select Case Bank11Title.Text
            Case ""
                ' Index 11 gives 11 - 10 = 1, one place after a, so the code is b and the default
                ' is "bBANK-b".
                ARWriteTitleData(11) = "bBANK-b"
            Case " "
                ARWriteTitleData(11) = "bBANK-b"
            Case "  "
                ARWriteTitleData(11) = "bBANK-b"
            Case "   "
                ARWriteTitleData(11) = "bBANK-b"
            Case "    "
                ARWriteTitleData(11) = "bBANK-b"
            Case "     "
                ARWriteTitleData(11) = "bBANK-b"
            Case "      "
                ARWriteTitleData(11) = "bBANK-b"
            Case "       "
                ARWriteTitleData(11) = "bBANK-b"
            Case "        "
                ARWriteTitleData(11) = "bBANK-b"
            Case Else
                ARWriteTitleData(11) = "b" + Bank11Title.Text
        End Select
        Select Case Bank12Title.Text
            Case ""
                ' Index 12 gives 12 - 10 = 2, so the code is c. "cBANK-c" here and "CBANK-C" at
                ' index 2 are different strings held in different slots.
                ARWriteTitleData(12) = "cBANK-c"
            Case " "
                ARWriteTitleData(12) = "cBANK-c"
            Case "  "
                ARWriteTitleData(12) = "cBANK-c"
            Case "   "
                ARWriteTitleData(12) = "cBANK-c"
            Case "    "
                ARWriteTitleData(12) = "cBANK-c"
            Case "     "
                ARWriteTitleData(12) = "cBANK-c"
            Case "      "
                ARWriteTitleData(12) = "cBANK-c"
            Case "       "
                ARWriteTitleData(12) = "cBANK-c"
            Case "        "
                ARWriteTitleData(12) = "cBANK-c"
            Case Else
                ARWriteTitleData(12) = "c" + Bank12Title.Text
        End Select
        Select Case Bank13Title.Text
            Case ""
                ' Index 13 gives 13 - 10 = 3, so the code is d.
                ARWriteTitleData(13) = "dBANK-d"
            Case " "
                ARWriteTitleData(13) = "dBANK-d"
            Case "  "
                ARWriteTitleData(13) = "dBANK-d"
            Case "   "
                ARWriteTitleData(13) = "dBANK-d"
            Case "    "
                ARWriteTitleData(13) = "dBANK-d"
            Case "     "
                ARWriteTitleData(13) = "dBANK-d"
            Case "      "
                ARWriteTitleData(13) = "dBANK-d"
            Case "       "
                ARWriteTitleData(13) = "dBANK-d"
            Case "        "
                ARWriteTitleData(13) = "dBANK-d"
            Case Else
                ' A title that already starts with a letter that looks like a code, such as "dX",
                ' is still prefixed and gives "ddX". No check is made for an existing prefix.
                ARWriteTitleData(13) = "d" + Bank13Title.Text
        End Select
        Select Case Bank14Title.Text
            Case ""
                ' Index 14 gives 14 - 10 = 4, so the code is e.
                ARWriteTitleData(14) = "eBANK-e"
            Case " "
                ARWriteTitleData(14) = "eBANK-e"
            Case "  "
                ARWriteTitleData(14) = "eBANK-e"
            Case "   "
                ARWriteTitleData(14) = "eBANK-e"
            Case "    "
                ARWriteTitleData(14) = "eBANK-e"
            Case "     "
                ARWriteTitleData(14) = "eBANK-e"
            Case "      "
                ARWriteTitleData(14) = "eBANK-e"
            Case "       "
                ARWriteTitleData(14) = "eBANK-e"
            Case "        "
                ARWriteTitleData(14) = "eBANK-e"
            Case Else
                ARWriteTitleData(14) = "e" + Bank14Title.Text
        End Select
        Select Case Bank15Title.Text
            Case ""
                ' Index 15 gives 15 - 10 = 5, so the code is f, the sixth lower-case code.
                ARWriteTitleData(15) = "fBANK-f"
            Case " "
                ARWriteTitleData(15) = "fBANK-f"
            Case "  "
                ARWriteTitleData(15) = "fBANK-f"
            Case "   "
                ARWriteTitleData(15) = "fBANK-f"
            Case "    "
                ARWriteTitleData(15) = "fBANK-f"
            Case "     "
                ARWriteTitleData(15) = "fBANK-f"
            Case "      "
                ARWriteTitleData(15) = "fBANK-f"
            Case "       "
                ARWriteTitleData(15) = "fBANK-f"
            Case "        "
                ARWriteTitleData(15) = "fBANK-f"
            Case Else
                ARWriteTitleData(15) = "f" + Bank15Title.Text
        End Select
        Select Case Bank16Title.Text
            Case ""
                ' Index 16 gives 16 - 10 = 6, so the code is g.
                ARWriteTitleData(16) = "gBANK-g"
            Case " "
                ARWriteTitleData(16) = "gBANK-g"
            Case "  "
                ARWriteTitleData(16) = "gBANK-g"
            Case "   "
                ARWriteTitleData(16) = "gBANK-g"
            Case "    "
                ARWriteTitleData(16) = "gBANK-g"
            Case "     "
                ARWriteTitleData(16) = "gBANK-g"
            Case "      "
                ARWriteTitleData(16) = "gBANK-g"
            Case "       "
                ARWriteTitleData(16) = "gBANK-g"
            Case "        "
                ARWriteTitleData(16) = "gBANK-g"
            Case Else
                ' Long titles are not cut, so a twenty-character title gives a
                ' twenty-one-character entry.
                ARWriteTitleData(16) = "g" + Bank16Title.Text
        End Select
        Select Case Bank17Title.Text
            Case ""
                ' Index 17 gives 17 - 10 = 7, so the code is h.
                ARWriteTitleData(17) = "hBANK-h"
            Case " "
                ARWriteTitleData(17) = "hBANK-h"
            Case "  "
                ARWriteTitleData(17) = "hBANK-h"
            Case "   "
                ARWriteTitleData(17) = "hBANK-h"
            Case "    "
                ARWriteTitleData(17) = "hBANK-h"
            Case "     "
                ARWriteTitleData(17) = "hBANK-h"
            Case "      "
                ARWriteTitleData(17) = "hBANK-h"
            Case "       "
                ARWriteTitleData(17) = "hBANK-h"
            Case "        "
                ARWriteTitleData(17) = "hBANK-h"
            Case Else
                ARWriteTitleData(17) = "h" + Bank17Title.Text
        End Select
        Select Case Bank18Title.Text
            Case ""
                ' Index 18 gives 18 - 10 = 8, so the code is i.
                ARWriteTitleData(18) = "iBANK-i"
            Case " "
                ARWriteTitleData(18) = "iBANK-i"
            Case "  "
                ARWriteTitleData(18) = "iBANK-i"
            Case "   "
                ARWriteTitleData(18) = "iBANK-i"
            Case "    "
                ARWriteTitleData(18) = "iBANK-i"
            Case "     "
                ARWriteTitleData(18) = "iBANK-i"
            Case "      "
                ARWriteTitleData(18) = "iBANK-i"
            Case "       "
                ARWriteTitleData(18) = "iBANK-i"
            Case "        "
                ARWriteTitleData(18) = "iBANK-i"
            Case Else
                ARWriteTitleData(18) = "i" + Bank18Title.Text
        End Select
        ' Index 19 with code j is the last bank and the highest index the array has to hold.
        Select Case Bank19Title.Text
            Case ""
                ' Index 19 gives 19 - 10 = 9, so the code is j, the tenth lower-case code. With
                ' both halves filled, the array holds twenty entries in bank order, each at the
                ' index equal to its bank number.
                ARWriteTitleData(19) = "jBANK-j"
            Case " "
                ARWriteTitleData(19) = "jBANK-j"
            Case "  "
                ARWriteTitleData(19) = "jBANK-j"
            Case "   "
                ARWriteTitleData(19) = "jBANK-j"
            Case "    "
                ARWriteTitleData(19) = "jBANK-j"
            Case "     "
                ARWriteTitleData(19) = "jBANK-j"
            Case "      "
                ARWriteTitleData(19) = "jBANK-j"
            Case "       "
                ARWriteTitleData(19) = "jBANK-j"
            Case "        "
                ARWriteTitleData(19) = "jBANK-j"
            Case Else
                ' Once this last assignment runs, every slot from 0 to 19 has been replaced in
                ' this call. Any slots past 19 are left as they were.
                ARWriteTitleData(19) = "j" + Bank19Title.Text
        End Select
    End Sub

End Class
