''' <summary>
''' Maps country and territory display names to flag images from the embedded resource set, so a
''' caller can look up a flag by name or list name and flag pairs, for example to fill a picker. The
''' class is itself the dictionary: every entry is added in the constructor, and callers then use
''' the inherited indexer, ContainsKey, TryGetValue or Keys directly. Keys are short display labels
''' that often differ from the resource property names, so a lookup must use the label text exactly
''' as written here.
''' </summary>
Public Class Countries
    Inherits Dictionary(Of String, System.Drawing.Image)

    ''' <summary>
    ''' Fills the map eagerly: each resource property is read as its Add runs, so building one
    ''' instance loads every flag image at once, and creating one instance and reusing it avoids
    ''' repeating that cost. Dictionary.Add throws ArgumentException on a repeated key, so a new
    ''' entry must use a label not already present, or the constructor fails and no instance is
    ''' returned.
    ''' </summary>
    Public Sub New()
        ' Entries are grouped by the initial letter of the resource name, with blank lines between
        ' groups; the grouping is only for reading and has no effect on lookups.
        Add("Afghanistan", My.Resources.Resource1.Afghanistan)
        Add("Albania", My.Resources.Resource1.Albania)
        Add("Algeria", My.Resources.Resource1.Algeria)
        ' Territories and dependencies such as this one sit alongside sovereign states, so the key
        ' set is the list of flags on offer rather than a list of countries in any formal sense.
        Add("American Samoa", My.Resources.Resource1.American_Samoa)
        Add("Andorra", My.Resources.Resource1.Andorra)
        Add("Angola", My.Resources.Resource1.Angola)
        Add("Anguilla", My.Resources.Resource1.Anguilla)
        Add("Antigua and Barbuda", My.Resources.Resource1.Antigua_and_Barbuda)
        Add("Argentina", My.Resources.Resource1.Argentina)
        Add("Armenia", My.Resources.Resource1.Armenia)
        Add("Aruba", My.Resources.Resource1.Aruba)

        ' Keys use the default String comparer, which is ordinal and case-sensitive, so
        ' "australia" would not match "Australia".
        Add("Australia", My.Resources.Resource1.Australia)
        Add("Austria", My.Resources.Resource1.Austria)
        Add("Azerbaijan", My.Resources.Resource1.Azerbaijan)
        Add("Bahamas", My.Resources.Resource1.Bahamas)
        Add("Bahrain", My.Resources.Resource1.Bahrain)
        Add("Bangladesh", My.Resources.Resource1.Bangladesh)
        Add("Barbados", My.Resources.Resource1.Barbados)
        Add("Belarus", My.Resources.Resource1.Belarus)
        Add("Belgium", My.Resources.Resource1.Belgium)
        Add("Belize", My.Resources.Resource1.Belize)
        Add("Benin", My.Resources.Resource1.Benin)
        Add("Bermuda", My.Resources.Resource1.Bermuda)
        Add("Bhutan", My.Resources.Resource1.Bhutan)
        Add("Bolivia", My.Resources.Resource1.Bolivia)
        Add("Bosnia", My.Resources.Resource1.Bosnia)
        Add("Botswana", My.Resources.Resource1.Botswana)
        Add("Brazil", My.Resources.Resource1.Brazil)
        ' The key is abbreviated while the resource name is spelled out: TryGetValue("British
        ' Virgin Islands", img) returns False, and only "British Vrg Islands" finds this flag.
        Add("British Vrg Islands", My.Resources.Resource1.British_Virgin_Islands)
        Add("Brunei", My.Resources.Resource1.Brunei)
        Add("Bulgaria", My.Resources.Resource1.Bulgaria)
        Add("Burkina Faso", My.Resources.Resource1.Burkina_Faso)
        Add("Burundi", My.Resources.Resource1.Burundi)

        ' Within each letter, entries follow resource-name order, which makes it quicker to check
        ' for an existing label before adding one and so avoid the duplicate-key exception.
        Add("Cambodia", My.Resources.Resource1.Cambodia)
        Add("Cameroon", My.Resources.Resource1.Cameroon)
        Add("Canada", My.Resources.Resource1.Canada)
        Add("Cape Verde", My.Resources.Resource1.Cape_Verde)
        Add("Cayman Islands", My.Resources.Resource1.Cayman_Islands)
        ' The trailing period is part of the key, so a caller that trims or normalises punctuation
        ' before the lookup would miss this entry.
        Add("Central African Rep.", My.Resources.Resource1.Central_African_Republic)
        Add("Chad", My.Resources.Resource1.Chad)
        Add("Chile", My.Resources.Resource1.Chile)
        Add("China", My.Resources.Resource1.China)
        ' The key is plural while the resource name is singular; callers must match the key text.
        Add("Christmas Islands", My.Resources.Resource1.Christmas_Island)
        Add("Colombia", My.Resources.Resource1.Colombia)
        Add("Comoros", My.Resources.Resource1.Comoros)
        Add("Cook Islands", My.Resources.Resource1.Cook_Islands)
        Add("Costa Rica", My.Resources.Resource1.Costa_Rica)
        Add("Croatia", My.Resources.Resource1.Croatia)
        Add("Cuba", My.Resources.Resource1.Cuba)
        Add("Cyprus", My.Resources.Resource1.Cyprus)
        Add("Czech Republic", My.Resources.Resource1.Czech_Republic)

        ' This entry sits in the D group because the order here follows resource names, not keys;
        ' its key starts with C, and its sibling "Rep. of the Congo" appears under R.
        Add("Congo Democratic Rep", My.Resources.Resource1.Democratic_Republic_of_the_Congo)
        Add("Denmark", My.Resources.Resource1.Denmark)
        Add("Djibouti", My.Resources.Resource1.Djibouti)
        Add("Dominica", My.Resources.Resource1.Dominica)
        Add("Dominican Republic", My.Resources.Resource1.Dominican_Republic)

        Add("East Timor", My.Resources.Resource1.East_Timor)
        Add("Ecuador", My.Resources.Resource1.Ecuador)
        Add("Egypt", My.Resources.Resource1.Egypt)
        Add("El Salvador", My.Resources.Resource1.El_Salvador)
        Add("Equatorial Guinea", My.Resources.Resource1.Equatorial_Guinea)
        Add("Eritrea", My.Resources.Resource1.Eritrea)
        Add("Estonia", My.Resources.Resource1.Estonia)
        Add("Ethiopia", My.Resources.Resource1.Ethiopia)

        Add("Falkland Islands", My.Resources.Resource1.Falkland_Islands)
        Add("Faroe Islands", My.Resources.Resource1.Faroe_Islands)
        Add("Fiji", My.Resources.Resource1.Fiji)
        Add("Finland", My.Resources.Resource1.Finland)
        Add("France", My.Resources.Resource1.France)
        Add("French Polynesia", My.Resources.Resource1.French_Polynesia)

        Add("Gabon", My.Resources.Resource1.Gabon)
        Add("Gambia", My.Resources.Resource1.Gambia)
        Add("Georgia", My.Resources.Resource1.Georgia)
        Add("Germany", My.Resources.Resource1.Germany)
        Add("Ghana", My.Resources.Resource1.Ghana)
        Add("Gibraltar", My.Resources.Resource1.Gibraltar)
        Add("Greece", My.Resources.Resource1.Greece)
        Add("Greenland", My.Resources.Resource1.Greenland)
        Add("Grenada", My.Resources.Resource1.Grenada)
        Add("Guam", My.Resources.Resource1.Guam)
        Add("Guatemala", My.Resources.Resource1.Guatemala)
        Add("Guinea", My.Resources.Resource1.Guinea)
        Add("Guinea Bissau", My.Resources.Resource1.Guinea_Bissau)
        Add("Guyana", My.Resources.Resource1.Guyana)

        Add("Haiti", My.Resources.Resource1.Haiti)
        Add("Honduras", My.Resources.Resource1.Honduras)
        ' Values are Image references held by the map and handed out to every reader, so disposing
        ' an image obtained here would leave a disposed object in the dictionary for later
        ' callers.
        Add("Hong Kong", My.Resources.Resource1.Hong_Kong)
        Add("Hungary", My.Resources.Resource1.Hungary)

        Add("Iceland", My.Resources.Resource1.Iceland)
        Add("India", My.Resources.Resource1.India)
        Add("Indonesia", My.Resources.Resource1.Indonesia)
        Add("Iran", My.Resources.Resource1.Iran)
        Add("Iraq", My.Resources.Resource1.Iraq)
        Add("Ireland", My.Resources.Resource1.Ireland)
        Add("Israel", My.Resources.Resource1.Israel)
        Add("Italy", My.Resources.Resource1.Italy)
        ' Indexing with a missing key such as "Côte d'Ivoire" throws KeyNotFoundException; this
        ' flag is stored under "Ivory Coast", so TryGetValue suits lookups of free-form names.
        Add("Ivory Coast", My.Resources.Resource1.Ivory_Coast)

        Add("Jamaica", My.Resources.Resource1.Jamaica)
        Add("Japan", My.Resources.Resource1.Japan)
        Add("Jordan", My.Resources.Resource1.Jordan)

        Add("Kazakhstan", My.Resources.Resource1.Kazakhstan)
        Add("Kenya", My.Resources.Resource1.Kenya)
        Add("Kiribati", My.Resources.Resource1.Kiribati)
        Add("Kuwait", My.Resources.Resource1.Kuwait)
        Add("Kyrgyzstan", My.Resources.Resource1.Kyrgyzstan)

        Add("Laos", My.Resources.Resource1.Laos)
        Add("Latvia", My.Resources.Resource1.Latvia)
        Add("Lebanon", My.Resources.Resource1.Lebanon)
        Add("Lesotho", My.Resources.Resource1.Lesotho)
        Add("Liberia", My.Resources.Resource1.Liberia)
        Add("Libya", My.Resources.Resource1.Libya)
        Add("Liechtenstein", My.Resources.Resource1.Liechtenstein)
        Add("Lithuania", My.Resources.Resource1.Lithuania)
        Add("Luxembourg", My.Resources.Resource1.Luxembourg)

        Add("Macao", My.Resources.Resource1.Macao)
        Add("Macedonia", My.Resources.Resource1.Macedonia)
        Add("Madagascar", My.Resources.Resource1.Madagascar)
        Add("Malawi", My.Resources.Resource1.Malawi)
        Add("Malaysia", My.Resources.Resource1.Malaysia)
        Add("Maldives", My.Resources.Resource1.Maldives)
        Add("Mali", My.Resources.Resource1.Mali)
        Add("Malta", My.Resources.Resource1.Malta)
        Add("Marshall Islands", My.Resources.Resource1.Marshall_Islands)
        Add("Martinique", My.Resources.Resource1.Martinique)
        Add("Mauritania", My.Resources.Resource1.Mauritania)
        Add("Mauritius", My.Resources.Resource1.Mauritius)
        Add("Mexico", My.Resources.Resource1.Mexico)
        Add("Micronesia", My.Resources.Resource1.Micronesia)
        Add("Moldova", My.Resources.Resource1.Moldova)
        Add("Monaco", My.Resources.Resource1.Monaco)
        Add("Mongolia", My.Resources.Resource1.Mongolia)
        Add("Montserrat", My.Resources.Resource1.Montserrat)
        Add("Morocco", My.Resources.Resource1.Morocco)
        Add("Mozambique", My.Resources.Resource1.Mozambique)
        Add("Myanmar", My.Resources.Resource1.Myanmar)

        Add("Namibia", My.Resources.Resource1.Namibia)
        Add("Nauru", My.Resources.Resource1.Nauru)
        Add("Nepal", My.Resources.Resource1.Nepal)
        Add("Netherlands", My.Resources.Resource1.Netherlands)
        Add("Netherlands Antilles", My.Resources.Resource1.Netherlands_Antilles)
        Add("New Zealand", My.Resources.Resource1.New_Zealand)
        Add("Nicaragua", My.Resources.Resource1.Nicaragua)
        Add("Niger", My.Resources.Resource1.Niger)
        Add("Nigeria", My.Resources.Resource1.Nigeria)
        Add("Niue", My.Resources.Resource1.Niue)
        Add("Norfolk Island", My.Resources.Resource1.Norfolk_Island)
        Add("North Korea", My.Resources.Resource1.North_Korea)
        Add("Norway", My.Resources.Resource1.Norway)

        Add("Oman", My.Resources.Resource1.Oman)

        Add("Pakistan", My.Resources.Resource1.Pakistan)
        Add("Palau", My.Resources.Resource1.Palau)
        Add("Panama", My.Resources.Resource1.Panama)
        Add("Papua New Guinea", My.Resources.Resource1.Papua_New_Guinea)
        Add("Paraguay", My.Resources.Resource1.Paraguay)
        Add("Peru", My.Resources.Resource1.Peru)
        Add("Philippines", My.Resources.Resource1.Philippines)
        Add("Pitcairn Islands", My.Resources.Resource1.Pitcairn_Islands)
        Add("Poland", My.Resources.Resource1.Poland)
        Add("Portugal", My.Resources.Resource1.Portugal)
        Add("Puerto Rico", My.Resources.Resource1.Puerto_Rico)

        Add("Qatar", My.Resources.Resource1.Qatar)

        ' Compare this with the Congo entry under D: the two keys differ only in wording, so a
        ' caller matching on a partial name such as "Congo" would hit both.
        Add("Rep. of the Congo", My.Resources.Resource1.Republic_of_the_Congo)
        Add("Romania", My.Resources.Resource1.Romania)
        Add("Russian Federation", My.Resources.Resource1.Russian_Federation)
        Add("Rwanda", My.Resources.Resource1.Rwanda)

        ' Keys in this group mix abbreviations and symbols ("St-", "/", "&"), so lookups built
        ' from full official names need a translation step before they reach this map.
        Add("St-Kitts and Nevis", My.Resources.Resource1.Saint_Kitts_and_Nevis)
        Add("Saint Lucia", My.Resources.Resource1.Saint_Lucia)
        Add("Saint Pierre", My.Resources.Resource1.Saint_Pierre)
        Add("St-Vincent/Grenadines", My.Resources.Resource1.Saint_Vicent_and_the_Grenadines)
        Add("Samoa", My.Resources.Resource1.Samoa)
        ' The resource property name contains accented characters, which Visual Basic identifiers
        ' allow; the key itself uses plain ASCII and an ampersand.
        Add("Sao Tome & Principe", My.Resources.Resource1.Sao_Tomé_and_Príncipe)
        Add("Saudi Arabia", My.Resources.Resource1.Saudi_Arabia)
        Add("Senegal", My.Resources.Resource1.Senegal)
        Add("Serbia & Montenegro", My.Resources.Resource1.Serbia_and_Montenegro)
        Add("Seychelles", My.Resources.Resource1.Seychelles)
        Add("Sierra Leone", My.Resources.Resource1.Sierra_Leone)
        Add("Singapore", My.Resources.Resource1.Singapore)
        Add("Slovakia", My.Resources.Resource1.Slovakia)
        Add("Slovenia", My.Resources.Resource1.Slovenia)
        Add("Solomon Islands", My.Resources.Resource1.Soloman_Islands)
        Add("Somalia", My.Resources.Resource1.Somalia)
        Add("South Africa", My.Resources.Resource1.South_Africa)
        Add("South Georgia", My.Resources.Resource1.South_Georgia)
        Add("South Korea", My.Resources.Resource1.South_Korea)
        Add("Spain", My.Resources.Resource1.Spain)
        Add("Sri Lanka", My.Resources.Resource1.Sri_Lanka)
        Add("Sudan", My.Resources.Resource1.Sudan)
        Add("Suriname", My.Resources.Resource1.Suriname)
        Add("Swaziland", My.Resources.Resource1.Swaziland)
        Add("Sweden", My.Resources.Resource1.Sweden)
        Add("Switzerland", My.Resources.Resource1.Switzerland)
        Add("Syria", My.Resources.Resource1.Syria)

        ' Keys must not be Nothing: Dictionary rejects a Nothing key with ArgumentNullException,
        ' both when adding and when looking up.
        Add("Taiwan", My.Resources.Resource1.Taiwan)
        Add("Tajikistan", My.Resources.Resource1.Tajikistan)
        Add("Tanzania", My.Resources.Resource1.Tanzania)
        Add("Thailand", My.Resources.Resource1.Thailand)
        Add("Tibet", My.Resources.Resource1.Tibet)
        Add("Togo", My.Resources.Resource1.Togo)
        Add("Tonga", My.Resources.Resource1.Tonga)
        Add("Trinidad and Tobago", My.Resources.Resource1.Trinidad_and_Tobago)
        Add("Tunisia", My.Resources.Resource1.Tunisia)
        Add("Turkey", My.Resources.Resource1.Turkey)
        Add("Turkmenistan", My.Resources.Resource1.Turkmenistan)
        Add("Turks & Caicos Isle", My.Resources.Resource1.Turks_and_Caicos_Islands)
        Add("Tuvalu", My.Resources.Resource1.Tuvalu)

        ' This entry comes before Uganda because its resource name is UAE. If display order
        ' matters, callers should sort Keys rather than rely on this sequence, since Dictionary
        ' does not document its enumeration order.
        Add("United Arab Emirates", My.Resources.Resource1.UAE)
        Add("Uganda", My.Resources.Resource1.Uganda)
        Add("Ukraine", My.Resources.Resource1.Ukraine)
        Add("United Kingdom", My.Resources.Resource1.United_Kingdom)
        ' The key is the short form while the resource uses the full name, so any code that looks
        ' up this flag must pass "United States".
        Add("United States", My.Resources.Resource1.United_States_of_America)
        Add("Uruguay", My.Resources.Resource1.Uruguay)
        Add("US Virgin Islands", My.Resources.Resource1.US_Virgin_Islands)
        Add("Uzbekistan", My.Resources.Resource1.Uzbekistan)

        Add("Vanuatu", My.Resources.Resource1.Vanuatu)
        Add("Vatican City", My.Resources.Resource1.Vatican_City)
        Add("Venezuela", My.Resources.Resource1.Venezuela)
        Add("Vietnam", My.Resources.Resource1.Vietnam)

        Add("Wallis and Futuna", My.Resources.Resource1.Wallis_and_Futuna)

        Add("Yemen", My.Resources.Resource1.Yemen)

        ' A new flag can go anywhere in the list, because its position has no effect beyond the
        ' undocumented enumeration sequence noted above.
        Add("Zambia", My.Resources.Resource1.Zambia)
        Add("Zimbabwe", My.Resources.Resource1.Zimbabwe)
    End Sub
End Class
