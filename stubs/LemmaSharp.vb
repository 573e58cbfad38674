' Stand-in for the outside LemmaSharp library (LemmaGen), which no package registry here serves. It
' holds only the members RIOT Scan calls: English suffix rules that give back a word's dictionary form.
Namespace LemmaSharp
    Public Enum LanguagePrebuilt
        English
    End Enum

    Public Class LemmatizerPrebuiltCompact
        Public Sub New(language As LanguagePrebuilt)
        End Sub

        ''' <summary>
        ''' -ies and -ied give -y; -es after s, x, z, ch or sh is dropped; a final -s is dropped except
        ''' after s, u or i; -ed and -ing are dropped when three letters remain, and a doubled final
        ''' consonant is then halved. Other words come back as they are.
        ''' </summary>
        Public Function Lemmatize(word As String) As String
            If word.EndsWith("ies") OrElse word.EndsWith("ied") Then Return word.Substring(0, word.Length - 3) & "y"
            If word.EndsWith("ses") OrElse word.EndsWith("xes") OrElse word.EndsWith("zes") OrElse word.EndsWith("ches") OrElse word.EndsWith("shes") Then Return word.Substring(0, word.Length - 2)
            If word.EndsWith("s") AndAlso Not (word.EndsWith("ss") OrElse word.EndsWith("us") OrElse word.EndsWith("is")) Then Return word.Substring(0, word.Length - 1)
            Dim stem As String = word
            If word.EndsWith("ed") Then stem = word.Substring(0, word.Length - 2)
            If word.EndsWith("ing") Then stem = word.Substring(0, word.Length - 3)
            If stem.Length < 3 Then Return word
            If stem <> word AndAlso stem(stem.Length - 1) = stem(stem.Length - 2) AndAlso "aeiou".IndexOf(stem(stem.Length - 1)) < 0 Then Return stem.Substring(0, stem.Length - 1)
            Return stem
        End Function
    End Class
End Namespace
