' Stand-in for the outside Stemmer library, which no package registry here serves. It holds only the
' member RIOT Scan calls, written from the published description of Porter's stemming algorithm (1980).
Namespace Stemmer
    Public Class PorterStemmer
        Private Shared ReadOnly Step2Rules As String(,) = {{"ational", "ate"}, {"tional", "tion"}, {"enci", "ence"}, {"anci", "ance"}, {"izer", "ize"}, {"abli", "able"}, {"alli", "al"}, {"entli", "ent"}, {"eli", "e"}, {"ousli", "ous"}, {"ization", "ize"}, {"ation", "ate"}, {"ator", "ate"}, {"alism", "al"}, {"iveness", "ive"}, {"fulness", "ful"}, {"ousness", "ous"}, {"aliti", "al"}, {"iviti", "ive"}, {"biliti", "ble"}}
        Private Shared ReadOnly Step3Rules As String(,) = {{"icate", "ic"}, {"ative", ""}, {"alize", "al"}, {"iciti", "ic"}, {"ical", "ic"}, {"ful", ""}, {"ness", ""}}
        Private Shared ReadOnly Step4Rules As String(,) = {{"al", ""}, {"ance", ""}, {"ence", ""}, {"er", ""}, {"ic", ""}, {"able", ""}, {"ible", ""}, {"ant", ""}, {"ement", ""}, {"ment", ""}, {"ent", ""}, {"ion", ""}, {"ou", ""}, {"ism", ""}, {"ate", ""}, {"iti", ""}, {"ous", ""}, {"ive", ""}, {"ize", ""}}

        ''' <summary>
        ''' Steps 1a to 5b on a lower-case word. Words of one or two letters come back unchanged.
        ''' </summary>
        Public Function StemWord(word As String) As String
            If word.Length <= 2 Then Return word
            Dim w As String = word
            ' Step 1a: plurals.
            If w.EndsWith("sses") OrElse w.EndsWith("ies") Then
                w = w.Substring(0, w.Length - 2)
            ElseIf w.EndsWith("s") AndAlso Not w.EndsWith("ss") Then
                w = w.Substring(0, w.Length - 1)
            End If
            ' Step 1b: past tenses and participles.
            If w.EndsWith("eed") Then
                If Measure(w.Substring(0, w.Length - 3)) > 0 Then w = w.Substring(0, w.Length - 1)
            ElseIf (w.EndsWith("ed") AndAlso HasVowel(w.Substring(0, w.Length - 2))) OrElse (w.EndsWith("ing") AndAlso HasVowel(w.Substring(0, w.Length - 3))) Then
                w = w.Substring(0, w.Length - If(w.EndsWith("ed"), 2, 3))
                If w.EndsWith("at") OrElse w.EndsWith("bl") OrElse w.EndsWith("iz") Then
                    w &= "e"
                ElseIf EndsDoubleConsonant(w) AndAlso "lsz".IndexOf(w(w.Length - 1)) < 0 Then
                    w = w.Substring(0, w.Length - 1)
                ElseIf Measure(w) = 1 AndAlso EndsCvc(w) Then
                    w &= "e"
                End If
            End If
            ' Step 1c: a final y after a vowel in the stem.
            If w.EndsWith("y") AndAlso HasVowel(w.Substring(0, w.Length - 1)) Then w = w.Substring(0, w.Length - 1) & "i"
            w = ReplaceSuffix(w, Step2Rules, 0)
            w = ReplaceSuffix(w, Step3Rules, 0)
            w = ReplaceSuffix(w, Step4Rules, 1)
            ' Step 5a: a final e.
            If w.EndsWith("e") Then
                Dim stem As String = w.Substring(0, w.Length - 1)
                If Measure(stem) > 1 OrElse (Measure(stem) = 1 AndAlso Not EndsCvc(stem)) Then w = stem
            End If
            ' Step 5b: a final double l.
            If Measure(w) > 1 AndAlso EndsDoubleConsonant(w) AndAlso w.EndsWith("l") Then w = w.Substring(0, w.Length - 1)
            Return w
        End Function

        ''' <summary>
        ''' Only the first listed suffix that the word ends with is tried; its stem must measure more
        ''' than minimumMeasure, and for "ion" end in s or t.
        ''' </summary>
        Private Shared Function ReplaceSuffix(w As String, rules As String(,), minimumMeasure As Integer) As String
            For r = 0 To rules.GetLength(0) - 1
                If w.EndsWith(rules(r, 0)) Then
                    Dim stem As String = w.Substring(0, w.Length - rules(r, 0).Length)
                    If rules(r, 0) = "ion" AndAlso Not (stem.EndsWith("s") OrElse stem.EndsWith("t")) Then Return w
                    Return If(Measure(stem) > minimumMeasure, stem & rules(r, 1), w)
                End If
            Next
            Return w
        End Function

        Private Shared Function IsConsonant(w As String, i As Integer) As Boolean
            If "aeiou".IndexOf(w(i)) >= 0 Then Return False
            Return w(i) <> "y"c OrElse i = 0 OrElse Not IsConsonant(w, i - 1)
        End Function

        ''' <summary>
        ''' m in [C](VC){m}[V]: each vowel followed by a consonant closes one VC.
        ''' </summary>
        Private Shared Function Measure(stem As String) As Integer
            Dim m As Integer = 0
            For i = 1 To stem.Length - 1
                If Not IsConsonant(stem, i - 1) AndAlso IsConsonant(stem, i) Then m += 1
            Next
            Return m
        End Function

        Private Shared Function HasVowel(stem As String) As Boolean
            For i = 0 To stem.Length - 1
                If Not IsConsonant(stem, i) Then Return True
            Next
            Return False
        End Function

        Private Shared Function EndsDoubleConsonant(w As String) As Boolean
            Return w.Length >= 2 AndAlso w(w.Length - 1) = w(w.Length - 2) AndAlso IsConsonant(w, w.Length - 1)
        End Function

        Private Shared Function EndsCvc(w As String) As Boolean
            Return w.Length >= 3 AndAlso IsConsonant(w, w.Length - 3) AndAlso Not IsConsonant(w, w.Length - 2) AndAlso
                IsConsonant(w, w.Length - 1) AndAlso "wxy".IndexOf(w(w.Length - 1)) < 0
        End Function
    End Class
End Namespace
