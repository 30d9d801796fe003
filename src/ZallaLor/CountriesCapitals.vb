Namespace ZallaLor
''' <summary>
''' Holds the country-and-capital bank as two parallel arrays and copies a random selection of 100
''' pairs into VocabularyData.VocabData for a game round.
''' </summary>
Module CountriesCapitals

    ''' <summary>
    ''' Question and Answer share indices: the country at Question(i) always pairs with the capital
    ''' at Answer(i). Both are declared with upper bound 191, so each has 192 slots, numbered 0 to
    ''' 191.
    ''' </summary>
    Private Question(191) As String
    ''' <summary>
    ''' Module-level arrays keep their contents between calls, so once Data has run both stay filled
    ''' for the rest of the program and every call to GetVocabData reads the same shared text. Data
    ''' writes only indices 0 through 190, so Question(191) and Answer(191) keep the String array
    ''' default of Nothing on every call. A MyRandom value of 191 therefore copies Nothing into both
    ''' fields of that VocabData entry, while any value from 0 to 190 copies a real pair.
    ''' </summary>
    Private Answer(191) As String

    ''' <summary>
    ''' Fills the first 100 entries of VocabularyData.VocabData, overwriting whatever a previous
    ''' round left there. Entries from 100 onward are never touched.
    ''' </summary>
    Public Sub GetVocabData()

        ' Sized to the same upper bound as Question and Answer. Every value the loop reads from it
        ' must fall between 0 and 191, or the array access throws IndexOutOfRangeException.
        Dim MyRandom(191) As Int32
        ' A new RandomGenerator is built on each call to GetVocabData. GetVocabData never checks
        ' the numbers that RandomNumbers writes, so their range and whether they repeat depend
        ' only on that method. Data fills 191 pairs and only 100 reads are made, so at least 91
        ' filled pairs are missing from any one round, and more are missing when values repeat.
        Dim Randomizer As New RandomGenerator

        ' Only the first 100 values are read. If any of those values repeats, the same country and
        ' capital appear more than once in the round.
        Randomizer.RandomNumbers(MyRandom)

        ' Data must run before the copy loop. Otherwise Question and Answer still hold Nothing on
        ' the first call. Because Data rewrites the same slots with the same text each time,
        ' calling GetVocabData again only changes which pairs are picked.
        Call Data()

        ' 100 - 1 gives indices 0 to 99, so exactly 100 pairs are copied. VocabularyData.VocabData
        ' needs at least 100 entries.
        For x As Int32 = 0 To 100 - 1
            ' The question and the answer are read through the same MyRandom(x), which keeps each
            ' country matched to its own capital after the shuffle.
            VocabularyData.VocabData(x).Question = Question(MyRandom(x))
            ' Worked example: if MyRandom(0) is 5, entry 0 receives Question(5) = "Malaysia" and
            ' Answer(5) = "Kuala Lumpur", because Malaysia is the sixth pair Data writes. If
            ' MyRandom(1) is also 5, entry 1 receives the same two strings again.
            VocabularyData.VocabData(x).Answer = Answer(MyRandom(x))
        Next


    End Sub

    ''' <summary>
    ''' Writes 191 pairs, at indices 0 through 190. Each entry sets Question(Ctr) and Answer(Ctr)
    ''' before Ctr moves on, so the two arrays stay aligned. The order of entries only fixes each
    ''' pair's index, because GetVocabData reaches every pair through MyRandom.
    ''' </summary>
    Private Sub Data()
        ' Ctr starts at 0 because an Int32 local defaults to 0. The first pair therefore goes into
        ' slot 0.
        Dim Ctr As Int32

        ' To add a pair, keep the three-line pattern: set Question(Ctr), set Answer(Ctr), then
        ' increment. The total must not exceed 192 pairs, or the write past index 191 throws
        ' IndexOutOfRangeException.
        Question(Ctr) = "Lithuania"
        Answer(Ctr) = "Vilnius"
        ' Moving only this increment between the two writes above would leave Answer(0) as
        ' Nothing. Vilnius would go into Answer(1), and Luxembourg's capital would then overwrite
        ' it there. Lithuania would then always pair with Nothing as its answer.
        Ctr += 1

        ' At index 1, Luxembourg stores equal strings as question and answer. Monaco (15), San
        ' Marino (46), Singapore (52), Djibouti (144), Guatemala (164) and Kuwait (187) do the
        ' same. A round that draws one of them gets identical Question and Answer fields in that
        ' VocabData entry.
        Question(Ctr) = "Luxembourg"
        Answer(Ctr) = "Luxembourg"
        Ctr += 1

        Question(Ctr) = "Macedonia"
        Answer(Ctr) = "Skopje"
        Ctr += 1

        Question(Ctr) = "Madagascar"
        Answer(Ctr) = "Antananarivo"
        Ctr += 1

        Question(Ctr) = "Malawi"
        Answer(Ctr) = "Lilongwe"
        Ctr += 1

        Question(Ctr) = "Malaysia"
        Answer(Ctr) = "Kuala Lumpur"
        Ctr += 1

        Question(Ctr) = "Maldives"
        Answer(Ctr) = "Male"
        Ctr += 1

        Question(Ctr) = "Mali"
        Answer(Ctr) = "Bamako"
        Ctr += 1

        Question(Ctr) = "Malta"
        Answer(Ctr) = "Valletta"
        Ctr += 1

        Question(Ctr) = "Marshall Islands"
        Answer(Ctr) = "Majuro"
        Ctr += 1

        Question(Ctr) = "Mauritania"
        Answer(Ctr) = "Nouakchott"
        Ctr += 1

        Question(Ctr) = "Mauritius"
        Answer(Ctr) = "Port Louis"
        Ctr += 1

        ' Each pair takes the next index in file order, so the 13th pair, Mexico, is stored at
        ' index 12 and is picked whenever a MyRandom value is 12. Inserting a pair anywhere above
        ' this point moves Mexico and every later pair up by one index.
        Question(Ctr) = "Mexico"
        Answer(Ctr) = "Mexico City"
        Ctr += 1

        Question(Ctr) = "Micronesia"
        Answer(Ctr) = "Palikir"
        Ctr += 1

        Question(Ctr) = "Moldova"
        Answer(Ctr) = "Chisinau"
        Ctr += 1

        Question(Ctr) = "Monaco"
        Answer(Ctr) = "Monaco"
        Ctr += 1

        Question(Ctr) = "Mongolia"
        Answer(Ctr) = "Ulaanbaatar"
        Ctr += 1

        Question(Ctr) = "Morocco"
        Answer(Ctr) = "Rabat"
        Ctr += 1

        Question(Ctr) = "Mozambique"
        Answer(Ctr) = "Maputo"
        Ctr += 1

        Question(Ctr) = "Namibia"
        Answer(Ctr) = "Windhoek"
        Ctr += 1

        Question(Ctr) = "Naura"
        Answer(Ctr) = "Yaren District"
        Ctr += 1

        Question(Ctr) = "Nepal"
        Answer(Ctr) = "Kathmandu"
        Ctr += 1

        Question(Ctr) = "Netherlands"
        Answer(Ctr) = "Amsterdam"
        Ctr += 1

        Question(Ctr) = "New Zealand"
        Answer(Ctr) = "Wellington"
        Ctr += 1

        Question(Ctr) = "Nicaragua"
        Answer(Ctr) = "Managua"
        Ctr += 1

        Question(Ctr) = "Niger"
        Answer(Ctr) = "Niamey"
        Ctr += 1

        Question(Ctr) = "Nigeria"
        Answer(Ctr) = "Abuja"
        Ctr += 1

        Question(Ctr) = "Norway"
        Answer(Ctr) = "Oslo"
        Ctr += 1

        Question(Ctr) = "Oman"
        Answer(Ctr) = "Muscat"
        Ctr += 1

        Question(Ctr) = "Pakistan"
        Answer(Ctr) = "Islamabad"
        Ctr += 1

        Question(Ctr) = "Palau"
        Answer(Ctr) = "Koror"
        Ctr += 1

        Question(Ctr) = "Panama"
        Answer(Ctr) = "Panama City"
        Ctr += 1

        Question(Ctr) = "Papua New Guinea"
        Answer(Ctr) = "Port Moresby"
        Ctr += 1

        Question(Ctr) = "Paraguay"
        Answer(Ctr) = "Asuncion"
        Ctr += 1

        Question(Ctr) = "Peru"
        Answer(Ctr) = "Lima"
        Ctr += 1

        Question(Ctr) = "Philippines"
        Answer(Ctr) = "Manila"
        Ctr += 1

        Question(Ctr) = "Poland"
        Answer(Ctr) = "Warsaw"
        Ctr += 1

        Question(Ctr) = "Portugal"
        Answer(Ctr) = "Lisbon"
        Ctr += 1

        Question(Ctr) = "Qatar"
        Answer(Ctr) = "Doha"
        Ctr += 1

        Question(Ctr) = "Romania"
        Answer(Ctr) = "Bucharest"
        Ctr += 1

        Question(Ctr) = "Russia"
        Answer(Ctr) = "Moscow"
        Ctr += 1

        Question(Ctr) = "Rwanda"
        Answer(Ctr) = "Kigali"
        Ctr += 1

        ' These three St. entries take indices 42, 43 and 44. The abbreviation and its period are
        ' stored exactly as written, so the question text reads "St." and not a spelled-out form.
        Question(Ctr) = "St. Kitts and Nevis"
        Answer(Ctr) = "Basseterre"
        Ctr += 1

        Question(Ctr) = "St. Lucia"
        Answer(Ctr) = "Castries"
        Ctr += 1

        Question(Ctr) = "St. Vincent and the Grenadines"
        Answer(Ctr) = "Kingstown"
        Ctr += 1

        Question(Ctr) = "Samoa"
        Answer(Ctr) = "Apia"
        Ctr += 1

        ' San Marino takes index 46. Its question and answer are the same string, so any
        ' comparison of that entry's Question and Answer fields finds them equal.
        Question(Ctr) = "San Marino"
        Answer(Ctr) = "San Marino"
        Ctr += 1

        Question(Ctr) = "Sao Tome and Principe"
        Answer(Ctr) = "Sao Tome"
        Ctr += 1

        Question(Ctr) = "Saudi Arabia"
        Answer(Ctr) = "Riyadh"
        Ctr += 1

        Question(Ctr) = "Senegal"
        Answer(Ctr) = "Dakar"
        Ctr += 1

        Question(Ctr) = "Seychelles"
        Answer(Ctr) = "Victoria"
        Ctr += 1

        Question(Ctr) = "Sierra Leone"
        Answer(Ctr) = "Freetown"
        Ctr += 1

        Question(Ctr) = "Singapore"
        Answer(Ctr) = "Singapore"
        Ctr += 1

        Question(Ctr) = "Slovokia"
        Answer(Ctr) = "Bratislava"
        Ctr += 1

        Question(Ctr) = "Slovenia"
        Answer(Ctr) = "Ljubljana"
        Ctr += 1

        Question(Ctr) = "Solomon Islands"
        Answer(Ctr) = "Honiara"
        Ctr += 1

        Question(Ctr) = "Somalia"
        Answer(Ctr) = "Mogadishu"
        Ctr += 1

        Question(Ctr) = "South Africa"
        Answer(Ctr) = "Pretoria"
        Ctr += 1

        Question(Ctr) = "Spain"
        Answer(Ctr) = "Madrid"
        Ctr += 1

        Question(Ctr) = "Sri Lanka"
        Answer(Ctr) = "Colombo"
        Ctr += 1

        Question(Ctr) = "Sudan"
        Answer(Ctr) = "Khartoum"
        Ctr += 1

        Question(Ctr) = "Suriname"
        Answer(Ctr) = "Paramaribo"
        Ctr += 1

        Question(Ctr) = "Swaziland"
        Answer(Ctr) = "Mbabane"
        Ctr += 1

        Question(Ctr) = "Sweden"
        Answer(Ctr) = "Stockholm"
        Ctr += 1

        Question(Ctr) = "Switzerland"
        Answer(Ctr) = "Bern"
        Ctr += 1

        Question(Ctr) = "Syria"
        Answer(Ctr) = "Damascus"
        Ctr += 1

        Question(Ctr) = "Taiwan"
        Answer(Ctr) = "Taipei"
        Ctr += 1

        Question(Ctr) = "Tajikistan"
        Answer(Ctr) = "Dushanbe"
        Ctr += 1

        Question(Ctr) = "Tanzania"
        Answer(Ctr) = "Dar es Salaam"
        Ctr += 1

        Question(Ctr) = "Thailand"
        Answer(Ctr) = "Bangkok"
        Ctr += 1

        Question(Ctr) = "Togo"
        Answer(Ctr) = "Lome"
        Ctr += 1

        Question(Ctr) = "Tonga"
        ' The apostrophe in Nuku'alofa sits inside a string literal, so Visual Basic keeps it as
        ' text and does not start a comment. The same holds for St. John's, N'djamena, Cote
        ' D'Ivoire, T'bilisi, St. George's and P'yongyang further down.
        Answer(Ctr) = "Nuku'alofa"
        Ctr += 1

        Question(Ctr) = "Trinidad and Tobago"
        Answer(Ctr) = "Port-of-Spain"
        Ctr += 1

        Question(Ctr) = "Tunisia"
        Answer(Ctr) = "Tunis"
        Ctr += 1

        Question(Ctr) = "Turkey"
        Answer(Ctr) = "Ankara"
        Ctr += 1

        Question(Ctr) = "Turkmenistan"
        Answer(Ctr) = "Ashgabat"
        Ctr += 1

        Question(Ctr) = "Tuvalu"
        Answer(Ctr) = "Funafuti"
        Ctr += 1

        Question(Ctr) = "Uganda"
        Answer(Ctr) = "Kampala"
        Ctr += 1

        Question(Ctr) = "Ukraine"
        Answer(Ctr) = "Kiev"
        Ctr += 1

        Question(Ctr) = "United Arab Emirates"
        Answer(Ctr) = "Abu Dhabi"
        Ctr += 1

        Question(Ctr) = "United Kingdom"
        Answer(Ctr) = "London"
        Ctr += 1

        Question(Ctr) = "United States"
        ' The comma is part of the literal, so "Washington, DC" is one string stored whole in
        ' Answer(81), the United States slot.
        Answer(Ctr) = "Washington, DC"
        Ctr += 1

        Question(Ctr) = "Uruguay"
        Answer(Ctr) = "Montevideo"
        Ctr += 1

        Question(Ctr) = "Uzbekistan"
        Answer(Ctr) = "Tashkent"
        Ctr += 1

        Question(Ctr) = "Vanuata"
        Answer(Ctr) = "Port-Vila"
        Ctr += 1

        Question(Ctr) = "Venezuela"
        Answer(Ctr) = "Caracas"
        Ctr += 1

        Question(Ctr) = "Vietnam"
        Answer(Ctr) = "Hanoi"
        Ctr += 1

        Question(Ctr) = "Yemen"
        Answer(Ctr) = "Sanaa"
        Ctr += 1

        Question(Ctr) = "Yugoslavia"
        Answer(Ctr) = "Belgrade"
        Ctr += 1

        Question(Ctr) = "Zambia"
        Answer(Ctr) = "Lusaka"
        Ctr += 1

        ' Zimbabwe is index 90. After it the list restarts with Lebanon at 91, so pairs that are
        ' neighbours in the alphabet are not always at neighbouring indices. GetVocabData reads
        ' only single indices from MyRandom, so it never depends on that adjacency.
        Question(Ctr) = "Zimbabwe"
        Answer(Ctr) = "Harare"
        Ctr += 1

        Question(Ctr) = "Lebanon"
        Answer(Ctr) = "Beirut"
        Ctr += 1

        Question(Ctr) = "Lesotho"
        Answer(Ctr) = "Maseru"
        Ctr += 1

        Question(Ctr) = "Liberia"
        Answer(Ctr) = "Monrovia"
        Ctr += 1

        Question(Ctr) = "Libya"
        Answer(Ctr) = "Tripoli"
        Ctr += 1

        Question(Ctr) = "Liechtenstein"
        Answer(Ctr) = "Vaduz"
        Ctr += 1

        ' Afghanistan at index 96 opens a block of A-to-L names that runs to Latvia at 190. The
        ' five entries between Zimbabwe and here fill indices 91 to 95.
        Question(Ctr) = "Afghanistan"
        Answer(Ctr) = "Kabul"
        Ctr += 1

        Question(Ctr) = "Albania"
        Answer(Ctr) = "Tirana"
        Ctr += 1

        Question(Ctr) = "Algeria"
        Answer(Ctr) = "Algiers"
        Ctr += 1

        Question(Ctr) = "Andorra"
        Answer(Ctr) = "Andorra La Vella"
        Ctr += 1

        Question(Ctr) = "Angola"
        Answer(Ctr) = "Luanda"
        Ctr += 1

        Question(Ctr) = "Antigua and Barbuda"
        Answer(Ctr) = "St. John's"
        Ctr += 1

        Question(Ctr) = "Argentina"
        Answer(Ctr) = "Buenos Aires"
        Ctr += 1

        Question(Ctr) = "Armenia"
        Answer(Ctr) = "Yerevan"
        Ctr += 1

        Question(Ctr) = "Australia"
        Answer(Ctr) = "Canberra"
        Ctr += 1

        Question(Ctr) = "Austria"
        Answer(Ctr) = "Vienna"
        Ctr += 1

        Question(Ctr) = "Azerbaijan"
        Answer(Ctr) = "Baku"
        Ctr += 1

        ' The article is part of the question text, so this pair is stored as "The Bahamas" at
        ' index 107 even though it sits among the B names. The Gambia at index 158 is stored the
        ' same way.
        Question(Ctr) = "The Bahamas"
        Answer(Ctr) = "Nassau"
        Ctr += 1

        Question(Ctr) = "Bahrain"
        Answer(Ctr) = "Manama"
        Ctr += 1

        Question(Ctr) = "Bangladesh"
        Answer(Ctr) = "Dhaka"
        Ctr += 1

        Question(Ctr) = "Barbados"
        Answer(Ctr) = "Bridgetown"
        Ctr += 1

        Question(Ctr) = "Belarus"
        Answer(Ctr) = "Minsk"
        Ctr += 1

        Question(Ctr) = "Belgium"
        Answer(Ctr) = "Brussels"
        Ctr += 1

        Question(Ctr) = "Belize"
        Answer(Ctr) = "Belmopan"
        Ctr += 1

        Question(Ctr) = "Benin"
        Answer(Ctr) = "Porto-Novo"
        Ctr += 1

        Question(Ctr) = "Bhutan"
        Answer(Ctr) = "Thimphu"
        Ctr += 1

        Question(Ctr) = "Bolivia"
        Answer(Ctr) = "La Paz"
        Ctr += 1

        Question(Ctr) = "Bosnia and Herzegovina"
        Answer(Ctr) = "Sarajevo"
        Ctr += 1

        Question(Ctr) = "Botswana"
        Answer(Ctr) = "Gaborone"
        Ctr += 1

        Question(Ctr) = "Brazil"
        Answer(Ctr) = "Brasilia"
        Ctr += 1

        Question(Ctr) = "Brunei"
        Answer(Ctr) = "Bandar Seri Begawan"
        Ctr += 1

        Question(Ctr) = "Bulgaria"
        Answer(Ctr) = "Sofia"
        Ctr += 1

        Question(Ctr) = "Burkina Faso"
        Answer(Ctr) = "Ouagadougou"
        Ctr += 1

        ' The slash is part of the text, so "Myanmar/Burma" is one question at index 123 with a
        ' single answer, not two separate pairs.
        Question(Ctr) = "Myanmar/Burma"
        Answer(Ctr) = "Rangoon"
        Ctr += 1

        Question(Ctr) = "Burundi"
        Answer(Ctr) = "Bujumbura"
        Ctr += 1

        Question(Ctr) = "Cambodia"
        Answer(Ctr) = "Phnom Penh"
        Ctr += 1

        Question(Ctr) = "Cameroon"
        Answer(Ctr) = "Yaounde"
        Ctr += 1

        Question(Ctr) = "Canada"
        Answer(Ctr) = "Ottawa"
        Ctr += 1

        Question(Ctr) = "Cape Verde"
        Answer(Ctr) = "Praia"
        Ctr += 1

        Question(Ctr) = "Central African Republic"
        Answer(Ctr) = "Bangui"
        Ctr += 1

        Question(Ctr) = "Chad"
        Answer(Ctr) = "N'djamena"
        Ctr += 1

        Question(Ctr) = "Chile"
        Answer(Ctr) = "Santiago"
        Ctr += 1

        Question(Ctr) = "China"
        Answer(Ctr) = "Beijing"
        Ctr += 1

        Question(Ctr) = "Colombia"
        Answer(Ctr) = "Bogota"
        Ctr += 1

        Question(Ctr) = "Comoros"
        Answer(Ctr) = "Moroni"
        Ctr += 1

        ' This entry and Republic of the Congo just below are separate pairs at indices 135 and
        ' 136, with different question strings and different capitals. A single round can draw
        ' both.
        Question(Ctr) = "Democratic Republic of the Congo"
        Answer(Ctr) = "Kinshasa"
        Ctr += 1

        Question(Ctr) = "Republic of the Congo"
        Answer(Ctr) = "Brazzaville"
        Ctr += 1

        Question(Ctr) = "Costa Rica"
        Answer(Ctr) = "San Jose"
        Ctr += 1

        Question(Ctr) = "Cote D'Ivoire"
        Answer(Ctr) = "Yamoussoukro"
        Ctr += 1

        Question(Ctr) = "Croatia"
        Answer(Ctr) = "Zagreb"
        Ctr += 1

        Question(Ctr) = "Cuba"
        Answer(Ctr) = "Havana"
        Ctr += 1

        Question(Ctr) = "Cyprus"
        Answer(Ctr) = "Nicosia"
        Ctr += 1

        Question(Ctr) = "Czech Republic"
        Answer(Ctr) = "Prague"
        Ctr += 1

        Question(Ctr) = "Denmark"
        Answer(Ctr) = "Copenhagen"
        Ctr += 1

        Question(Ctr) = "Djibouti"
        Answer(Ctr) = "Djibouti"
        Ctr += 1

        Question(Ctr) = "Dominica"
        Answer(Ctr) = "Roseau"
        Ctr += 1

        Question(Ctr) = "Dominican Republic"
        Answer(Ctr) = "Santa Domingo"
        Ctr += 1

        Question(Ctr) = "Ecuador"
        Answer(Ctr) = "Quito"
        Ctr += 1

        Question(Ctr) = "Eqypt"
        Answer(Ctr) = "Cairo"
        Ctr += 1

        Question(Ctr) = "El Salvador"
        Answer(Ctr) = "San Salvador"
        Ctr += 1

        Question(Ctr) = "Equatorial Guinea"
        Answer(Ctr) = "Malabo"
        Ctr += 1

        Question(Ctr) = "Eritrea"
        Answer(Ctr) = "Asmara"
        Ctr += 1

        Question(Ctr) = "Estonia"
        Answer(Ctr) = "Tallinn"
        Ctr += 1

        Question(Ctr) = "Ethiopia"
        Answer(Ctr) = "Addis Ababa"
        Ctr += 1

        Question(Ctr) = "Fiji"
        Answer(Ctr) = "Suva"
        Ctr += 1

        Question(Ctr) = "Finland"
        Answer(Ctr) = "Helsinki"
        Ctr += 1

        Question(Ctr) = "France"
        Answer(Ctr) = "Paris"
        Ctr += 1

        Question(Ctr) = "Gabon"
        Answer(Ctr) = "Libreville"
        Ctr += 1

        Question(Ctr) = "The Gambia"
        Answer(Ctr) = "Banjul"
        Ctr += 1

        Question(Ctr) = "Georgia"
        Answer(Ctr) = "T'bilisi"
        Ctr += 1

        Question(Ctr) = "Germany"
        Answer(Ctr) = "Berlin"
        Ctr += 1

        Question(Ctr) = "Ghana"
        Answer(Ctr) = "Accra"
        Ctr += 1

        Question(Ctr) = "Greece"
        Answer(Ctr) = "Athens"
        Ctr += 1

        Question(Ctr) = "Grenada"
        Answer(Ctr) = "St. George's"
        Ctr += 1

        Question(Ctr) = "Guatemala"
        Answer(Ctr) = "Guatemala"
        Ctr += 1

        Question(Ctr) = "Guinea"
        Answer(Ctr) = "Conakry"
        Ctr += 1

        Question(Ctr) = "Guinea-Bissau"
        Answer(Ctr) = "Bissau"
        Ctr += 1

        Question(Ctr) = "Guyana"
        Answer(Ctr) = "Georgetown"
        Ctr += 1

        Question(Ctr) = "Haiti"
        Answer(Ctr) = "Port-au-Prince"
        Ctr += 1

        Question(Ctr) = "Honduras"
        Answer(Ctr) = "Tegucigalpa"
        Ctr += 1

        Question(Ctr) = "Hungary"
        Answer(Ctr) = "Budapest"
        Ctr += 1

        Question(Ctr) = "Iceland"
        Answer(Ctr) = "Reykjavik"
        Ctr += 1

        Question(Ctr) = "India"
        Answer(Ctr) = "New Delhi"
        Ctr += 1

        Question(Ctr) = "Indonesia"
        Answer(Ctr) = "Jakarta"
        Ctr += 1

        Question(Ctr) = "Iran"
        Answer(Ctr) = "Tehran"
        Ctr += 1

        Question(Ctr) = "Iraq"
        Answer(Ctr) = "Baghdad"
        Ctr += 1

        Question(Ctr) = "Ireland"
        Answer(Ctr) = "Dublin"
        Ctr += 1

        Question(Ctr) = "Israel"
        Answer(Ctr) = "Jerusalem"
        Ctr += 1

        Question(Ctr) = "Italy"
        Answer(Ctr) = "Rome"
        Ctr += 1

        Question(Ctr) = "Jamaica"
        Answer(Ctr) = "Kingston"
        Ctr += 1

        Question(Ctr) = "Japan"
        Answer(Ctr) = "Tokyo"
        Ctr += 1

        Question(Ctr) = "Jordan"
        Answer(Ctr) = "Amman"
        Ctr += 1

        Question(Ctr) = "Kazakhstan"
        Answer(Ctr) = "Astana"
        Ctr += 1

        Question(Ctr) = "Kenya"
        Answer(Ctr) = "Nairobi"
        Ctr += 1

        Question(Ctr) = "Kiribati"
        Answer(Ctr) = "Tarawa"
        Ctr += 1

        Question(Ctr) = "North Korea"
        Answer(Ctr) = "P'yongyang"
        Ctr += 1

        Question(Ctr) = "South Korea"
        Answer(Ctr) = "Seoul"
        Ctr += 1

        Question(Ctr) = "Kuwait"
        Answer(Ctr) = "Kuwait"
        Ctr += 1

        Question(Ctr) = "Kyrgyzstan"
        Answer(Ctr) = "Bishkek"
        Ctr += 1

        ' Laos is index 189. Its increment leaves Ctr at 190, the slot Latvia fills next. Only one
        ' more pair fits after Latvia, at index 191. Filling it would make every index from 0 to
        ' 191 hold a real pair.
        Question(Ctr) = "Laos"
        Answer(Ctr) = "Vientiane"
        Ctr += 1

        ' This last entry has no Ctr += 1 after it, because nothing follows. If you add a pair
        ' below it, first add the increment here; otherwise the new pair overwrites Latvia at
        ' index 190.
        Question(Ctr) = "Latvia"
        ' Ctr is an ordinary local, so its final value of 190 is discarded when Data returns and
        ' the next call starts again from 0. Because of this, GetVocabData can call Data every
        ' round and the writes always land on the same slots instead of moving past the end of the
        ' arrays.
        Answer(Ctr) = "Riga"

    End Sub

End Module
End Namespace
