' Runs the business layer's helpers that need no database and checks each result against a fixed
' expected value. The helpers covered are query-string building and reading, the two ciphers,
' phone, SQL list, state, e-mail and text rules, tax, listing distance, the spreadsheet column map
' and the file-cache age. The four classes group these by kind. Each Fact calls shared helpers or
' a newly built manager and asserts on what comes back. Only the cache test touches the disk: it
' writes a temporary file and deletes it in a Finally block.
Imports System.IO
Imports BelreNo
Imports WelviNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' Query strings as the pages and managers build and read them: parameters appended, replaced,
    ''' removed, read back in a type, and IDs and tokens carried encrypted.
    ''' </summary>
    Public Class WC_QueryStringHelperTests

        <Fact>
        Public Sub Append_starts_the_query_then_joins_and_encodes_values()
            ' The first append starts the query with a question mark. The value's ampersand
            ' becomes %26 and its space a plus sign, so neither can be read as a separator.
            Dim url As String = WC_QueryStringHelper.AppendQueryStringParameterToURL("https://site.example/search", "q", "a&b c")
            ' An Integer value is taken as well as a string, and a second pair is joined to the
            ' existing query with an ampersand.
            url = WC_QueryStringHelper.AppendQueryStringParameterToURL(url, "page", 2)
            Assert.Equal("https://site.example/search?q=a%26b+c&page=2", url)
        End Sub

        <Fact>
        Public Sub Append_replaces_a_parameter_of_the_same_name_and_keeps_the_fragment()
            ' The name is matched without regard to case. ID=1 is dropped and the new pair goes to
            ' the end in the caller's spelling. The fragment stays last, after the query.
            Dim url As String = WC_QueryStringHelper.AppendQueryStringParameterToURL("/events?ID=1&x=2#top", "id", 7)
            Assert.Equal("/events?x=2&id=7#top", url)
        End Sub

        <Fact>
        Public Sub Remove_drops_every_occurrence_and_the_question_mark_when_nothing_is_left()
            ' Case is ignored here too, so both a=1 and A=3 are removed and only b=2 is left.
            Assert.Equal("/p?b=2", WC_QueryStringHelper.RemoveQueryStringParameterFromURL("/p?a=1&b=2&A=3", "a"))
            ' Once the last pair is gone, the question mark goes as well, leaving the bare path.
            Assert.Equal("/p", WC_QueryStringHelper.RemoveQueryStringParameterFromURL("/p?a=1", "a"))
        End Sub

        <Fact>
        Public Sub Values_come_back_in_the_expected_type_with_defaults_when_missing()
            Dim url As String = "/x?n=42&flag=true&d=2024-03-15&s=hello%20world"
            ' Looking up N finds n=42, because lookups ignore case. NumberType gives back a value
            ' equal to 42 rather than text.
            Assert.Equal(42, WC_QueryStringHelper.GetQueryStringParameterValueIfExists("N", WC_QueryStringHelper.ExpectedType.NumberType, url))
            Assert.Equal(True, WC_QueryStringHelper.GetQueryStringParameterValueIfExists("flag", WC_QueryStringHelper.ExpectedType.BooleanType, url))
            Assert.Equal(New Date(2024, 3, 15), WC_QueryStringHelper.GetQueryStringParameterValueIfExists("d", WC_QueryStringHelper.ExpectedType.DateType, url))
            ' The %20 in the value is decoded to a space before it is returned.
            Assert.Equal("hello world", WC_QueryStringHelper.GetQueryStringParameterValueIfExists("s", WC_QueryStringHelper.ExpectedType.StringType, url))
            ' A name that is not present gives the type's default: 0 for numbers, False for
            ' Boolean and an empty string for text, rather than Nothing.
            Assert.Equal(0, WC_QueryStringHelper.GetQueryStringParameterValueIfExists("missing", WC_QueryStringHelper.ExpectedType.NumberType, url))
            Assert.Equal(False, WC_QueryStringHelper.GetQueryStringParameterValueIfExists("missing", WC_QueryStringHelper.ExpectedType.BooleanType, url))
            Assert.Equal("", WC_QueryStringHelper.GetQueryStringParameterValueIfExists("missing", WC_QueryStringHelper.ExpectedType.StringType, url))
        End Sub

        <Fact>
        Public Sub Exists_ignores_case_and_counts_a_bare_name()
            ' WCIV finds wciv, because the check ignores case.
            Assert.True(WC_QueryStringHelper.QueyrstringParameterExists("WCIV", "/a?wciv=x"))
            ' A name with no equals sign and no value still counts as present.
            Assert.True(WC_QueryStringHelper.QueyrstringParameterExists("debug", "/a?debug"))
            ' Only whole names match: wcivx is a different parameter, not one that begins with
            ' wciv.
            Assert.False(WC_QueryStringHelper.QueyrstringParameterExists("wciv", "/a?wcivx=1"))
        End Sub

        <Fact>
        Public Sub Trim_drops_whole_parameters_from_the_end()
            ' The last value alone is MaxAllowableURLLength characters long, so the URL is over
            ' the limit whatever that limit is.
            Dim url As String = "/a?keep=1&long=" & New String("z"c, WC_QueryStringHelper.MaxAllowableURLLength)
            ' The over-long pair is removed whole, together with its ampersand, instead of being
            ' cut mid-value, so what is left is still a well-formed query.
            Assert.Equal("/a?keep=1", WC_QueryStringHelper.TrimURLToMaxAllowableLength(url))
        End Sub

        <Fact>
        Public Sub Encrypted_IDs_and_tokens_round_trip_and_foreign_text_decrypts_to_nothing()
            ' The pipe-separated token must survive a query string. Its encoded form therefore
            ' holds no pipe, slash or plus sign; a plus would be decoded as a space.
            Dim strToken As String = WC_QueryStringHelper.EncodeAndEncryptString("0512|3|77|site|user|pw|False")
            Assert.DoesNotContain("|", strToken)
            Assert.DoesNotContain("/", strToken)
            Assert.DoesNotContain("+", strToken)
            ' Decoding restores the exact text, including the case of False.
            Assert.Equal("0512|3|77|site|user|pw|False", WC_QueryStringHelper.DecryptAndDecodeString(strToken))
            Assert.Equal(3401, WC_QueryStringHelper.DecryptID(WC_QueryStringHelper.EncryptID(3401)))
            ' Text that was never encrypted gives an empty string, and as an ID it gives 0, so
            ' callers get a default instead of an exception.
            Assert.Equal("", WC_QueryStringHelper.DecryptAndDecodeString("not-a-token"))
            Assert.Equal(0, WC_QueryStringHelper.DecryptID("not-a-token"))
        End Sub

        <Fact>
        Public Sub The_rewriter_finds_the_parent_folder_of_a_dynamic_path()
            ' The parent folder is the path up to and including its last slash; the query is
            ' ignored.
            Assert.Equal("/members/", WC_WebUtilities.GetDynamicParentFolderPathFromPath("/members/search?x=1"))
            Assert.Equal("/", WC_WebUtilities.GetDynamicParentFolderPathFromPath("/search"))
        End Sub

    End Class

    ''' <summary>
    ''' The ciphers: the query-string substitution cipher (WC_Encryption) and the card reader key
    ''' derivation (DUKPT).
    ''' </summary>
    Public Class EncryptionTests

        <Fact>
        Public Sub WC_Encryption_round_trip_gives_the_upper_cased_text()
            ' Encrypt upper-cases its input, so the round trip returns the text in capitals rather
            ' than as given.
            Dim objEncryption As New BelreNo.WC_Encryption
            Dim strEncrypted As String = objEncryption.Encrypt("assocdb")
            Assert.NotEqual("ASSOCDB", strEncrypted)
            ' The seven-letter input comes out fourteen characters long, twice its length.
            Assert.Equal(14, strEncrypted.Length)
            Assert.Equal("ASSOCDB", objEncryption.Decrypt(strEncrypted))
        End Sub

        <Fact>
        Public Sub WC_EncryptionManager_shared_helpers_use_the_same_cipher()
            ' Through the shared helpers, the round trip also trims: the padded lower-case word
            ' comes back as EVENT.
            Assert.Equal("EVENT", WC_EncryptionManager.DeCryptString(WC_EncryptionManager.EnCryptString(" event ")))
        End Sub

        <Fact>
        Public Sub DUKPT_derives_the_ANSI_X9_24_initial_key()
            Dim objDukpt As New WC_EncryptionManager_DUKPT
            ' The expected key is fixed for these two inputs, so any change to the derivation
            ' fails here.
            Assert.Equal("6AC292FAA1315B4D858AB3A3D7D5933A", objDukpt.derive_IPEK("0123456789ABCDEFFEDCBA9876543210", "FFFF9876543210E00000"))
        End Sub

        <Fact>
        Public Sub DUKPT_data_key_changes_with_the_transaction_counter()
            Dim objDukpt As New WC_EncryptionManager_DUKPT
            ' The IPEK is derived once and reused. Only the trailing counter digits of the second
            ' argument differ between the two data keys.
            Dim strIPEK As String = objDukpt.derive_IPEK("0123456789ABCDEFFEDCBA9876543210", "FFFF9876543210E00001")
            Dim strKey1 As String = objDukpt.derive_DEK(strIPEK, "FFFF9876543210E00001")
            Dim strKey2 As String = objDukpt.derive_DEK(strIPEK, "FFFF9876543210E00002")
            ' The data key has 32 characters, the same length as the IPEK.
            Assert.Equal(32, strKey1.Length)
            Assert.NotEqual(strKey1, strKey2)
            ' Derivation is deterministic: the same counter gives the same key again.
            Assert.Equal(strKey1, objDukpt.derive_DEK(strIPEK, "FFFF9876543210E00001"))
        End Sub

    End Class

    ''' <summary>
    ''' Text, address and e-mail rules that the original managers lean on.
    ''' </summary>
    Public Class TextRuleTests

        <Fact>
        Public Sub Phone_numbers_split_into_number_and_extension()
            ' The leading 1 and the brackets are dropped, and the digits come back as three, three
            ' and four joined by hyphens.
            Assert.Equal("212-555-0123", WC_PhoneUtilities.GetFullProperPhoneFromString("1 (212) 555-0123").PhoneNumber)
            ' Dots count as separators, and the digits after ext become the extension.
            Dim objPhone As WC_PhoneNumber = WC_PhoneUtilities.GetFullProperPhoneFromString("212.555.0123 ext 45")
            Assert.Equal("212-555-0123", objPhone.PhoneNumber)
            Assert.Equal("45", objPhone.Extension)
        End Sub

        <Fact>
        Public Sub SQL_string_lists_lose_their_trailing_comma()
            ' Each comma-separated item is trimmed, put in single quotes and has its own quote
            ' doubled. The list ends without a trailing comma.
            Assert.Equal("'a','b''c'", WC_Data.GetStringListForSQL("a, b'c"))
        End Sub

        <Fact>
        Public Sub State_names_and_codes_resolve_to_the_postal_code()
            ' A full state name matches regardless of case.
            Assert.Equal("TX", WC_AddressUtilities.GetValidUSStateCode("texas"))
            ' A lower-case code is accepted and returned in capitals.
            Assert.Equal("NY", WC_AddressUtilities.GetValidUSStateCode("ny"))
            ' Text that is neither a name nor a code gives an empty string, not an exception.
            Assert.Equal("", WC_AddressUtilities.GetValidUSStateCode("Outside"))
        End Sub

        <Fact>
        Public Sub Email_lists_are_valid_only_when_every_address_is()
            ' Each address in the semicolon-separated list is checked, and a dot in the part
            ' before the @ is allowed.
            Assert.True(WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails("a@b.example;c.d@e.example"))
            ' One bad entry makes the whole list invalid.
            Assert.False(WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails("a@b.example;nobody"))
            Assert.False(WC_EmailUtilities.IsValidEmail(""))
            ' Nothing is rejected the same way as the empty string, without throwing.
            Assert.False(WC_EmailUtilities.IsValidEmail(Nothing))
        End Sub

        <Fact>
        Public Sub Settings_values_are_checked_by_kind()
            ' A colour needs the leading # and accepts mixed-case hex digits.
            Assert.True(WC_TextUtilities.IsHexColor("#1a2B3c"))
            Assert.False(WC_TextUtilities.IsHexColor("1a2b3c"))
            ' A minus sign and one decimal point pass; a second point fails.
            Assert.True(WC_TextUtilities.IsOnlyDecimalCharacters("-12.50"))
            Assert.False(WC_TextUtilities.IsOnlyDecimalCharacters("12.5.0"))
            ' An empty string does not count as numeric.
            Assert.False(WC_TextUtilities.IsOnlyNumericCharacters(""))
        End Sub

    End Class

    ''' <summary>
    ''' Rules of the managers that need no database: tax, distance, the spreadsheet column map and
    ''' the file cache age.
    ''' </summary>
    Public Class ManagerRuleTests

        <Fact>
        Public Sub Tax_is_a_percent_of_the_line_or_the_flat_amount()
            ' With only TaxPercent set, the tax is that percent of the amount: 8.25 percent of 100
            ' is 8.25.
            Assert.Equal(8.25, WC_TaxManager.GetTaxAmount(New WC_RevenueItem With {.TaxPercent = 8.25}, 100))
            ' Seven percent of 33.33 is 2.3331, which comes back as exactly 2.33, so the result is
            ' brought to two decimal places.
            Assert.Equal(2.33, WC_TaxManager.GetTaxAmount(New WC_RevenueItem With {.TaxPercent = 7}, 33.33))
            ' With a flat amount set instead, the tax is that amount whatever the line total.
            Assert.Equal(3.0, WC_TaxManager.GetTaxAmount(New WC_RevenueItem With {.TaxFlatAmount = 3}, 100))
        End Sub

        <Fact>
        Public Sub Listings_get_their_distance_in_miles_and_those_without_coordinates_none()
            ' The second listing has zero for both coordinates, which the manager treats as having
            ' no location.
            Dim lst As New List(Of WC_Listing_Optimized) From {
                New WC_Listing_Optimized With {.Latitude = "40.7128", .Longitude = "-74.0060"},
                New WC_Listing_Optimized With {.Latitude = "0", .Longitude = "0"}}
            Dim objManager As New WC_GeoLocationManager With {.Key = ""}
            objManager.UpdateListOfListingsWithDistanceBetweenGeoCoordinates(lst, "42.3601", "-71.0589")
            ' The two points are about 190 miles apart, so the result is in miles. The range
            ' allows for rounding and for the choice of distance formula.
            Assert.InRange(CDbl(lst(0).Distance), 188, 192)
            ' The listing at zero latitude and longitude gets an empty Distance instead of a
            ' number.
            Assert.Equal("", lst(1).Distance)
        End Sub

        <Fact>
        Public Sub The_column_map_names_each_column_and_groups_them_by_sheet()
            Dim objManager As New WC_ExcelDataMapManager
            ' An entry may carry its own ColumnName, which GetColumnName then returns.
            objManager.Add(New WC_ExcelDataMap(WC_ExcelDataMap.ExcelColumnEnum.OrgName, True) With {.ColumnName = "Company Name"})
            objManager.Add(New WC_ExcelDataMap(WC_ExcelDataMap.ExcelColumnEnum.City, True))
            Assert.Equal("Company Name", objManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.OrgName))
            ' A column that was never added still has a name: InvoiceNumber, the same text as its
            ' enum member.
            Assert.Equal("InvoiceNumber", objManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceNumber))
            ' Both added columns belong to the Profile sheet, so only one table hint is listed.
            Assert.Equal(New List(Of String) From {"Profile"}, objManager.GetTableHints())
            ' Columns for a hint come in the order they were added. City, which has no ColumnName
            ' of its own, is listed by its default name.
            Assert.Equal(New List(Of String) From {"Company Name", "City"}, objManager.GetColumnsByTableHint("Profile"))
        End Sub

        <Fact>
        Public Sub A_cached_file_counts_only_while_it_is_younger_than_the_cache_minutes()
            ' A new GUID in the file name keeps separate runs from sharing the file.
            Dim strPath As String = Path.Combine(Path.GetTempPath(), "BelreNoTests_" & Guid.NewGuid().ToString("N") & ".xml")
            File.WriteAllText(strPath, "<x/>")
            Try
                ' A file that was just written is younger than five minutes and counts as cached.
                Assert.True(WC_FileSystemUtilities.HasCachedFile(strPath, 5))
                ' With zero minutes, no file is young enough.
                Assert.False(WC_FileSystemUtilities.HasCachedFile(strPath, 0))
                ' Setting the write time ten minutes back ages the file without waiting.
                File.SetLastWriteTime(strPath, Date.Now.AddMinutes(-10))
                Assert.False(WC_FileSystemUtilities.HasCachedFile(strPath, 5))
            Finally
                ' The file is removed whatever the assertions did.
                File.Delete(strPath)
            End Try
        End Sub

    End Class

End Namespace
