''' <summary>
''' The conversion rules that the Writer rests on, and the Whats New tab's file.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub Txt_ReplacesPairsInOrderInEveryCaseAndTheEntities()
        ' "aae" becomes "åe", showing that the leftmost pair "aa" is replaced before an
        ' overlapping "ae" can match.
        Assert.Equal("åe", Form1.EncDec("aae", "txt", "decode"))
        Assert.Equal("Å Æ Ø", Form1.EncDec("AA AE OE", "txt", "decode"))
        ' Capitalised pairs such as "Aa" are converted, but "aA", which has its lowercase letter
        ' first, is left as it is.
        Assert.Equal("Å Æ Ø aA", Form1.EncDec("Aa Ae Oe aA", "txt", "decode"))
        Assert.Equal("åæøÅÆØ", Form1.EncDec("&aring;&aelig;&oslash;&Aring;&AElig;&Oslash;", "txt", "decode"))
    End Sub

    <Fact>
    Public Sub Extended_TurnsPairsAndLettersIntoEntities()
        ' Both typed pairs and letters that are already Danish become entities, so "aaå" gives two
        ' &aring; entities.
        Assert.Equal("&aring;&aring; &aelig; &Oslash;&Oslash; &AElig;&AElig;",
                     Form1.EncDec("aaå ae OEØ AeÆ", "extended", "decode"))
    End Sub

    <Fact>
    Public Sub AsciiAndUtf8_EncodeEachCharacter()
        ' Each character becomes its decimal code: "a" is 97 and "ø" is 248.
        Assert.Equal("&#97;&#248;", Form1.EncDec("aø", "ascii", "decode"))
        ' The UTF-8 bytes of "æ", C3 and A6, are shown as one character each, which gives "Ã¦".
        Assert.Equal("Ã¦ble", Form1.EncDec("æble", "utf8", "decode"))
    End Sub

    <Fact>
    Public Sub HtmlAndUrl_EncodeOrDecodePerSecondCombo()
        Assert.Equal("&lt;b&gt;", Form1.EncDec("<b>", "html", "encode"))
        Assert.Equal("<æ>", Form1.EncDec("&lt;&aelig;&gt;", "html", "decode"))
        ' URL encoding writes lowercase hex and turns a space into "+".
        Assert.Equal("%c3%a6+b", Form1.EncDec("æ b", "url", "encode"))
        Assert.Equal("æ b", Form1.EncDec("%c3%a6+b", "url", "decode"))
    End Sub

    <Fact>
    Public Sub UnknownMode_LeavesTextAsItIs()
        Assert.Equal("paa", Form1.EncDec("paa", "nosuchmode", "decode"))
    End Sub

    <Fact>
    Public Sub HtmlConv_DecodesOnlyTheSixDanishEntities()
        ' Only the six Danish entities are decoded, so &eacute; stays as it is.
        Assert.Equal("åæøÅÆØ &eacute;", Form1.HTMLConv("&aring;&aelig;&oslash;&Aring;&AElig;&Oslash; &eacute;"))
    End Sub

    <Fact>
    Public Sub WhatsNewTab_ShowsFileOrSaysItIsMissing()
        ' Form1 reads BaseDirectory & "whatsnew.txt". In xunit's app domain under Mono the base
        ' directory has no trailing separator, so the built file is copied to where Form1 looks.
        Dim path = AppDomain.CurrentDomain.BaseDirectory & "whatsnew.txt"
        Dim built = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "whatsnew.txt")
        ' The plain concatenation and Path.Combine differ only when the base directory has no
        ' trailing separator. The copy overwrites any earlier copy.
        If path <> built Then File.Copy(built, path, True)
        Using form As New Form1()
            form.Show()
            ' The first line of the file must end in CRLF for this check to pass.
            Assert.StartsWith("Quick Danish Letters version 1.9" & vbCrLf, form.whatsnewbox.Text)
        End Using
        ' Tests in this assembly run one at a time because of the assembly attribute in JobTests,
        ' so no other test reads the file while it is moved away. The Finally block puts the file
        ' back even when an assertion fails.
        File.Move(path, path & ".away")
        Try
            Using form As New Form1()
                form.Show()
                Assert.Equal("whatsnew.txt file not found", form.whatsnewbox.Text)
            End Using
        Finally
            File.Move(path & ".away", path)
        End Try
    End Sub

End Class
