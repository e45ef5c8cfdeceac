''' <summary>
''' Supplies two fixed lookup tables, each built the first time it is asked for and then kept in a
''' shared field for the life of the process. GetStates returns a list of region strings: mostly
''' two-letter codes for U.S. states, Canadian provinces and Mexican states, mixed with a few full
''' names such as Guam and Puerto Rico. GetCountryTwoCharacterAbbreviation turns a country name into
''' a two-letter code by reading a case-insensitive StringDictionary that
''' GetCountryTwoCharacterAbbreviationMap fills on first use. The two tables are independent, and no
''' call order is needed, because each getter builds its own data whenever its field is still
''' Nothing.
''' </summary>
Public Class WC_RegionHelper
    ''' <summary>
    ''' Cache for GetStates. It stays Nothing until the first call and afterwards holds the one list
    ''' that every later call returns.
    ''' </summary>
    Private Shared mlst_States As List(Of String)

    ''' <summary>
    ''' Builds the list on the first call only. Later calls skip the If block and return the cached
    ''' object, so the Add calls run once per process. Callers receive the cached list itself rather
    ''' than a copy, so an Add, Remove or Clear that one caller makes on the result is seen by every
    ''' later caller.
    ''' </summary>
    Public Shared Function GetStates() As List(Of String)
        ' Nothing is the only sign that the list is unbuilt. The field is assigned only inside
        ' this block, so once it is filled the block never runs again.
        If mlst_States Is Nothing Then
            mlst_States = New List(Of String)

            ' Entries keep insertion order, which is the order a caller sees when iterating. U.S.
            ' codes come first in nearly alphabetical order (DC comes after DE, MD after ME and MO
            ' after MS). The non-state entries follow, then the Canadian block, then the Mexican
            ' block.
            mlst_States.Add("AK")
            mlst_States.Add("AL")
            mlst_States.Add("AR")
            mlst_States.Add("AZ")
            mlst_States.Add("CA")
            mlst_States.Add("CO")
            mlst_States.Add("CT")
            mlst_States.Add("DE")
            mlst_States.Add("DC")
            mlst_States.Add("FL")
            mlst_States.Add("GA")
            mlst_States.Add("HI")
            mlst_States.Add("IA")
            mlst_States.Add("ID")
            mlst_States.Add("IL")
            mlst_States.Add("IN")
            mlst_States.Add("KS")
            mlst_States.Add("KY")
            mlst_States.Add("LA")
            mlst_States.Add("ME")
            mlst_States.Add("MD")
            mlst_States.Add("MA")
            mlst_States.Add("MI")
            mlst_States.Add("MN")
            mlst_States.Add("MS")
            mlst_States.Add("MO")
            mlst_States.Add("MT")
            mlst_States.Add("NC")
            mlst_States.Add("ND")
            mlst_States.Add("NE")
            mlst_States.Add("NH")
            mlst_States.Add("NJ")
            mlst_States.Add("NM")
            mlst_States.Add("NV")
            mlst_States.Add("NY")
            mlst_States.Add("OH")
            mlst_States.Add("OK")
            mlst_States.Add("OR")
            mlst_States.Add("PA")
            mlst_States.Add("RI")
            mlst_States.Add("SC")
            mlst_States.Add("SD")
            mlst_States.Add("TN")
            mlst_States.Add("TX")
            mlst_States.Add("UT")
            mlst_States.Add("VA")
            mlst_States.Add("VT")
            mlst_States.Add("WA")
            mlst_States.Add("WV")
            mlst_States.Add("WI")
            mlst_States.Add("WY")
            ' From here the list mixes in strings that are not two-letter codes, so a caller
            ' should not assume every entry has length 2. 'Outside USA' is the first such entry;
            ' Guam, Puerto Rico and Virgin Islands appear further down.
            mlst_States.Add("Outside USA")
            mlst_States.Add("AE")
            mlst_States.Add("AP")
            mlst_States.Add("FP")

            'Canada (CA)
            mlst_States.Add("AB ") 'Alberta 
            mlst_States.Add("BC") 'British Columbia 
            ' The full names Guam, Puerto Rico and Virgin Islands are slotted alphabetically among
            ' the Canadian codes rather than grouped with the U.S. entries. The block under the
            ' Canada heading therefore does not consist only of provinces.
            mlst_States.Add("Guam")
            mlst_States.Add("MB") 'Manitoba 
            mlst_States.Add("NB") 'New Brunswick 
            mlst_States.Add("NF") 'Newfoundland AndLabrador 
            mlst_States.Add("NT ") 'Northwest Territories 
            mlst_States.Add("NS") 'Nova Scotia 
            mlst_States.Add("NU") 'Nunavut 
            mlst_States.Add("ON") 'Ontario 
            ' 'Puerto Rico' is spelled the same as a key in the country map, so passing this entry
            ' to GetCountryTwoCharacterAbbreviation returns 'PR', and 'Guam' likewise returns
            ' 'GU'. 'Virgin Islands' returns an empty string, because the map has only the 'Virgin
            ' Islands, British' and 'Virgin Islands, U.S.' forms.
            mlst_States.Add("Puerto Rico")
            mlst_States.Add("PE") 'Prince Edward Island 
            mlst_States.Add("QC") 'Quebec 
            mlst_States.Add("SK") 'Saskatchewan 
            mlst_States.Add("Virgin Islands")
            mlst_States.Add("YT") 'Yukon Territory 

            'Mexico (MX)
            mlst_States.Add("AG") 'Aguascalientes 
            ' Several of these Mexican codes also occur as country codes in the map below, for
            ' example 'SL', 'SO' and 'ZA'. 'AL' is likewise both a U.S. entry here and the code
            ' for 'Albania', so a two-letter string alone does not tell which table it came from.
            mlst_States.Add("BN") 'Baja California Norte 
            mlst_States.Add("BS") 'Baja California Sur 
            mlst_States.Add("CH") 'Chihuahua 
            mlst_States.Add("CL") 'Colima 
            mlst_States.Add("CM") 'Campeche 
            mlst_States.Add("CP") 'Chiapas 
            mlst_States.Add("DF") 'District Federal 
            mlst_States.Add("DU") 'Durango 
            mlst_States.Add("GR") 'Guerrero 
            mlst_States.Add("GT") 'Guanajuato 
            mlst_States.Add("JA") 'Jalisco 
            mlst_States.Add("MC") 'Michoacán 
            mlst_States.Add("MR") 'Morelos 
            ' 'MX' is both an entry in this list and the code the country map returns for 'Mexico'
            ' or 'México'.
            mlst_States.Add("MX") 'México 
            mlst_States.Add("NA") 'Nayarit 
            mlst_States.Add("OA") 'Oaxaca 
            mlst_States.Add("PU") 'Puebla 
            mlst_States.Add("QE") 'Querétaro 
            mlst_States.Add("QR") 'Quintana Roo 
            mlst_States.Add("SI") 'Sinaloa 
            mlst_States.Add("SL") 'San Luis Potosí 
            mlst_States.Add("SO") 'Sonora 
            mlst_States.Add("TB") 'Tabasco 
            mlst_States.Add("TL") 'Tlaxcala 
            mlst_States.Add("TM") 'Tamaulipas 
            mlst_States.Add("VE") 'Veracruz 
            mlst_States.Add("YU") 'Yucatán 
            ' 'ZA' is the last Add, so once the first call finishes the list holds one hundred
            ' strings.
            mlst_States.Add("ZA") 'Zacatecas 
        End If

        ' Returns the same object on every call after the first, whether or not this call built
        ' it.
        Return mlst_States
    End Function


    ''' <summary>
    ''' Returns the two-letter code for a country name, or an empty string when the name is blank or
    ''' unknown; a miss raises no exception. Matching ignores letter case because StringDictionary
    ''' stores and looks up keys in lower case, so 'canada', 'Canada' and 'CANADA' all yield 'CA'.
    ''' Spacing and punctuation must match a key exactly, so ' Canada' with a leading space yields
    ''' an empty string.
    ''' </summary>
    Public Shared Function GetCountryTwoCharacterAbbreviation(CountryName As String) As String
        ' Handles Nothing, empty and all-whitespace input before the map is touched.
        ' StringDictionary.ContainsKey throws on a Nothing key, so without this guard a missing
        ' name would raise an exception instead of returning an empty string. Text with
        ' surrounding spaces passes this check and is then looked up untrimmed.
        If String.IsNullOrWhiteSpace(CountryName) Then
            Return ""
        Else
            Dim dct As System.Collections.Specialized.StringDictionary
            ' The first lookup pays for building the whole map; every later call gets the cached
            ' dictionary back at once.
            dct = GetCountryTwoCharacterAbbreviationMap()

            ' ContainsKey is checked first so that an unknown name returns an empty string rather
            ' than the Nothing the StringDictionary indexer gives for a missing key. For example,
            ' 'Bolivia' is not a key (only 'Plurinational State of Bolivia' is), so it falls to
            ' the Else branch and returns an empty string.
            If dct.ContainsKey(CountryName) Then
                ' The value read here is the last one the map assigned for that key, for example
                ' 'US' for input 'usa' after lowercasing.
                Return dct(CountryName)
            Else
                Return ""
            End If
        End If
    End Function


    ''' <summary>
    ''' Cache for the name-to-code map. It is Nothing until GetCountryTwoCharacterAbbreviationMap
    ''' first runs and is then reused for the rest of the process. StringDictionary holds the keys
    ''' lower-cased and the values as written.
    ''' </summary>
    Private Shared mdct_CountryNamesToTwoCharacterAbbreviation As System.Collections.Specialized.StringDictionary
    ''' <summary>
    ''' Private builder behind GetCountryTwoCharacterAbbreviation. Entries are written through the
    ''' Item setter, which adds a missing key and overwrites an existing one. If two lines used the
    ''' same name in any letter case, the later value would silently win rather than throwing as Add
    ''' would.
    ''' </summary>
    Private Shared Function GetCountryTwoCharacterAbbreviationMap() As System.Collections.Specialized.StringDictionary

        ' The early return keeps the fill code to a single run. The field is assigned only in the
        ' Else branch, so once set it is never rebuilt.
        If mdct_CountryNamesToTwoCharacterAbbreviation IsNot Nothing Then
            Return mdct_CountryNamesToTwoCharacterAbbreviation
        Else
            mdct_CountryNamesToTwoCharacterAbbreviation = New System.Collections.Specialized.StringDictionary()
            ' Many keys use a formal, reference-style country name, so a common short name matches
            ' only where an alias is added further down. As written, 'Venezuela', 'South Korea'
            ' and 'Vietnam' all return an empty string.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Afghanistan") = "AF"
            ' Keys with diacritics still match without regard to case, because 'ÅLAND ISLANDS'
            ' lower-cases to this key. An unaccented spelling is a different string, so 'Aland
            ' Islands' is added separately among the extras.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Åland Islands") = "AX"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Albania") = "AL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Algeria") = "DZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("American Samoa") = "AS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Andorra") = "AD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Angola") = "AO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Anguilla") = "AI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Antarctica") = "AQ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Antigua and Barbuda") = "AG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Argentina") = "AR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Armenia") = "AM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Aruba") = "AW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Australia") = "AU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Austria") = "AT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Azerbaijan") = "AZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bahamas") = "BS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bahrain") = "BH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bangladesh") = "BD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Barbados") = "BB"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Belarus") = "BY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Belgium") = "BE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Belize") = "BZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Benin") = "BJ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bermuda") = "BM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bhutan") = "BT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Plurinational State of Bolivia") = "BO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sint Eustatius and Saba Bonaire") = "BQ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bosnia and Herzegovina") = "BA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Botswana") = "BW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bouvet Island") = "BV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Brazil") = "BR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("British Indian Ocean Territory") = "IO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Brunei Darussalam") = "BN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bulgaria") = "BG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Burkina Faso") = "BF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Burundi") = "BI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cabo Verde") = "CV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cambodia") = "KH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cameroon") = "CM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Canada") = "CA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cayman Islands") = "KY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Central African Republic") = "CF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Chad") = "TD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Chile") = "CL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("China") = "CN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Christmas Island") = "CX"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cocos (Keeling) Islands") = "CC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Colombia") = "CO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Comoros") = "KM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Congo") = "CG"
            ' The leading lower-case 'the' does not affect lookup, since case is ignored, so 'The
            ' Democratic Republic of the Congo' also returns 'CD'. Plain 'Congo' maps to 'CG', a
            ' different code.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("the Democratic Republic of the Congo") = "CD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cook Islands") = "CK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Costa Rica") = "CR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Côte d'Ivoire") = "CI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Croatia") = "HR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cuba") = "CU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Curaçao") = "CW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cyprus") = "CY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Czech Republic") = "CZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Denmark") = "DK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Djibouti") = "DJ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Dominica") = "DM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Dominican Republic") = "DO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ecuador") = "EC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Egypt") = "EG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("El Salvador") = "SV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Equatorial Guinea") = "GQ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Eritrea") = "ER"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Estonia") = "EE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ethiopia") = "ET"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Falkland Islands (Malvinas)") = "FK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Faroe Islands") = "FO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Fiji") = "FJ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Finland") = "FI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("France") = "FR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("French Guiana") = "GF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("French Polynesia") = "PF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("French Southern Territories") = "TF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Gabon") = "GA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Gambia") = "GM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Georgia") = "GE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Germany") = "DE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ghana") = "GH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Gibraltar") = "GI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Greece") = "GR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Greenland") = "GL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Grenada") = "GD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guadeloupe") = "GP"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guam") = "GU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guatemala") = "GT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guernsey") = "GG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guinea") = "GN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guinea-Bissau") = "GW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Guyana") = "GY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Haiti") = "HT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Heard Island and McDonald Islands") = "HM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Holy See (Vatican City State)") = "VA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Honduras") = "HN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Hong Kong") = "HK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Hungary") = "HU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Iceland") = "IS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("India") = "IN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Indonesia") = "ID"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Iran") = "IR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Iraq") = "IQ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ireland") = "IE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Isle of Man") = "IM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Israel") = "IL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Italy") = "IT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Jamaica") = "JM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Japan") = "JP"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Jersey") = "JE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Jordan") = "JO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Kazakhstan") = "KZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Kenya") = "KE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Kiribati") = "KI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Democratic People's Republic ofKorea") = "KP"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Republic of Korea") = "KR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Kuwait") = "KW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Kyrgyzstan") = "KG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Lao People's Democratic Republic") = "LA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Latvia") = "LV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Lebanon") = "LB"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Lesotho") = "LS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Liberia") = "LR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Libya") = "LY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Liechtenstein") = "LI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Lithuania") = "LT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Luxembourg") = "LU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Macao") = "MO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("the former Yugoslav Republic of Macedonia") = "MK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Madagascar") = "MG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Malawi") = "MW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Malaysia") = "MY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Maldives") = "MV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mali") = "ML"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Malta") = "MT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Marshall Islands") = "MH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Martinique") = "MQ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mauritania") = "MR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mauritius") = "MU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mayotte") = "YT"
            ' Both spellings, with and without the accent, map to 'MX'. Several codes in this map
            ' are reached from more than one key, which the dictionary allows because only keys
            ' must be unique.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mexico") = "MX"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("México") = "MX"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Federated States of Micronesia") = "FM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Republic of Moldova") = "MD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Monaco") = "MC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mongolia") = "MN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Montenegro") = "ME"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Montserrat") = "MS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Morocco") = "MA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Mozambique") = "MZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Myanmar") = "MM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Namibia") = "NA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Nauru") = "NR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Nepal") = "NP"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Netherlands") = "NL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("New Caledonia") = "NC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("New Zealand") = "NZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Nicaragua") = "NI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Niger") = "NE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Nigeria") = "NG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Niue") = "NU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Norfolk Island") = "NF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Northern Mariana Islands") = "MP"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Norway") = "NO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Oman") = "OM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Pakistan") = "PK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Palau") = "PW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("State of Palestine") = "PS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Panama") = "PA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Papua New Guinea") = "PG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Paraguay") = "PY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Peru") = "PE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Philippines") = "PH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Pitcairn") = "PN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Poland") = "PL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Portugal") = "PT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Puerto Rico") = "PR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Qatar") = "QA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Réunion") = "RE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Romania") = "RO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Russian Federation") = "RU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Rwanda") = "RW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Barthélemy") = "BL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ascension and Tristan da Cunha Saint Helena") = "SH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Kitts and Nevis") = "KN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Lucia") = "LC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Martin (French part)") = "MF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Pierre and Miquelon") = "PM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Vincent and the Grenadines") = "VC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Samoa") = "WS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("San Marino") = "SM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sao Tome and Principe") = "ST"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saudi Arabia") = "SA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Senegal") = "SN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Serbia") = "RS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Seychelles") = "SC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sierra Leone") = "SL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Singapore") = "SG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sint Maarten (Dutch part)") = "SX"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Slovakia") = "SK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Slovenia") = "SI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Solomon Islands") = "SB"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Somalia") = "SO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("South Africa") = "ZA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("South Georgia and the South Sandwich Islands") = "GS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("South Sudan") = "SS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Spain") = "ES"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sri Lanka") = "LK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sudan") = "SD"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Suriname") = "SR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Svalbard and Jan Mayen") = "SJ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Swaziland") = "SZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Sweden") = "SE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Switzerland") = "CH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Syrian Arab Republic") = "SY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Taiwan, Province of China") = "TW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Tajikistan") = "TJ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United Republic of Tanzania") = "TZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Thailand") = "TH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Timor-Leste") = "TL"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Togo") = "TG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Tokelau") = "TK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Tonga") = "TO"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Trinidad and Tobago") = "TT"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Tunisia") = "TN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Turkey") = "TR"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Turkmenistan") = "TM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Turks and Caicos Islands") = "TC"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Tuvalu") = "TV"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Uganda") = "UG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Ukraine") = "UA"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United Arab Emirates") = "AE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United Kingdom") = "GB"
            ' 'United States' is one of five keys that return 'US'; the others are 'United States
            ' of America', 'USA', 'U.S.A.' and 'America'.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United States") = "US"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United States Minor Outlying Islands") = "UM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Uruguay") = "UY"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Uzbekistan") = "UZ"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Vanuatu") = "VU"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Bolivarian Republic of Venezuela") = "VE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Viet Nam") = "VN"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Virgin Islands, British") = "VG"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Virgin Islands, U.S.") = "VI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Wallis and Futuna") = "WF"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Western Sahara") = "EH"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Yemen") = "YE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Zambia") = "ZM"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Zimbabwe") = "ZW"

            'Extras
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Aland Islands") = "AX"
            ' The alias keys here reuse codes already assigned above, and because they are
            ' distinct keys they add lookups without changing any earlier entry. 'Arab Emirates'
            ' returns 'AE', the same as 'United Arab Emirates', and 'AE' is also a plain entry in
            ' GetStates.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Arab Emirates") = "AE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cocos Islands") = "CC"
            ' Unaccented alias of 'Côte d'Ivoire'. Only letter case is normalised, so the
            ' apostrophe in the input must be the same character as the one in this key.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Cote d'Ivoire") = "CI"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Curacao") = "CW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Falkland Islands") = "FK"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Palestine") = "PS"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Reunion") = "RE"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Saint Barthelemy") = "BL"
            ' 'Taiwan' is the short alias and the formal key with a comma is kept as well, so both
            ' return 'TW'.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("Taiwan") = "TW"
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("United States of America") = "US"

            'Tricky because there's no correct answer
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("USA") = "US"
            ' Punctuation is part of the key, so 'U.S.A.' and 'USA' need separate entries. 'U.S.'
            ' without the final period, or plain 'US', still returns an empty string.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("U.S.A.") = "US"
            ' After lowercasing, 'america', 'America' and 'AMERICA' all match this key and return
            ' 'US'.
            mdct_CountryNamesToTwoCharacterAbbreviation.Item("America") = "US"


            ' Returns the freshly filled field, which is the same object later calls get from the
            ' early return above.
            Return mdct_CountryNamesToTwoCharacterAbbreviation
        End If

    End Function

End Class
