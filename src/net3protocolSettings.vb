Module net3protocolSettings
    Public softwareTitle As String = "Secure File Delete" 'configurable
    Public SCN As String = "deleter" 'configurable
    Public fpSW As String = "<signing-secret>" 'configurable
    Private net3protocolScriptOnTheWeb As String = "http://www.vendor-host.example/saturn.pl"
    Public net3formColorizatorColorBottomPanel As Color = Color.Firebrick
    Public net3formColorizatorColorHeaders As Color = Color.Firebrick
    Public net3formColorizatorColorFormBackground As Color = Color.SeaShell

    Function net3getURL(ByVal location As String, ByVal additionalParametersPairs As String)
        Dim uri As String
        Dim pcid As String
        Dim fp As String
        pcid = net3PCID()
        ' Randomize seeds Rnd from the timer, so r differs between runs.
        Randomize()
        ' The parameter order here fixes the hashed text; location and the extra pairs go in
        ' unescaped, and the extra pairs need their own leading "&". For r, Rnd is in [0,1), so r
        ' runs 1..1000000; for example, 0.5 gives 499999.5, which rounds up to 500000, plus 1
        ' gives 500001.
        uri = "?scn=" & SCN & _
            "&fv=" & net3getApplicationVersion(True) & _
            "&pcid=" & pcid & _
            "&ul=" & net3getLanguage() & _
            "&r=" & (CInt(Math.Ceiling(Rnd() * 999999)) + 1) & _
            "&loc=" & location & _
            additionalParametersPairs
        ' fp is the lowercased MD5 of the whole query plus pcid plus fpSW, so it must be built
        ' after every other parameter.
        fp = "&fp=" & LCase(net3getMD5string(uri & pcid & fpSW))
        uri = uri & fp
        net3getURL = net3protocolScriptOnTheWeb & uri
    End Function

End Module
