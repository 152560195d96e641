' Stand-in for the translation and transliteration services that Module1.ToArabic calls by host
' name (the settings TranslateHost and TransliterateHost point them at this machine, where the
' web-service stand-in's listener hands their GET requests to this module). No translator can be
' had here: each text is answered as it was given, in the reply shape ToArabic reads.
Imports System.Collections.Specialized

Namespace allaNia.DBService
    Module Translate
        ''' <summary>The reply for a translation path, or Nothing for any other path.</summary>
        Function Answer(ByVal Path As String, ByVal Query As NameValueCollection) As String
            Select Case Path.ToLowerInvariant()
                Case "/translate_a/single"
                    ' Sentences: [[["translated","source"]]]
                    Return "[[[" & Quote(Query("q")) & "," & Quote(Query("q")) & "]]]"
                Case "/transliterate/indic"
                    ' Words: [{"ew":"source","hws":["transliterated"]}]
                    Return "[{""ew"":" & Quote(Query("text")) & ",""hws"":[" & Quote(Query("text")) & "]}]"
            End Select
            Return Nothing
        End Function

        Private Function Quote(ByVal Text As String) As String
            Return """" & If(Text, "").Replace("\", "\\").Replace("""", "\""") & """"
        End Function
    End Module
End Namespace
