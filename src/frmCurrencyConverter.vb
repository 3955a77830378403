Imports Microsoft.Win32

''' <summary>
''' All persistent state lives in one registry key, HKCU\Software\CurrencyConverter. It holds From,
''' To and Internet, which Load reads, LastUpdate, which the cache refresh writes and Disclaimer
''' reads, and one text value per currency code that holds how many units of that currency one USD
''' buys. booInternet chooses between the live and cached paths in both butConvert and Disclaimer,
''' and lstCurr is the set of codes the cache refresh walks.
''' </summary>
Public Class frmCurrencyConverter

    ''' <summary>
    ''' Exit menu handler. Its two steps must keep their order, for the reason given inside, so any
    ''' shutdown work added here belongs after the icon is hidden.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        'Take the icon out of the tray first: left there, it keeps Mono's X connection busy and the program never ends
        NotifyIcon.Visible = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here. The registry read comes first so booInternet is set before Disclaimer
    ''' picks the label text. Both combo boxes are filled before their SelectedIndex is set, because
    ''' setting index 0 on an empty combo box throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub frmCurrencyConverter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' objReg is opened and closed inside the Try. If the key is missing, it stays Nothing and
        ' is never closed.
        Dim objReg As RegistryKey
        ' Both start at 0, so a failed or partial registry read leaves the first entry selected in
        ' that combo box.
        Dim intFrom, intTo As Integer

        'Get the values from the registry if they were saved
        Try
            ' OpenSubKey returns Nothing when the key doesn't exist yet, as on a first run. The
            ' GetValue below then throws, and the empty Catch swallows it. The reads run in order,
            ' so a failure on one leaves every later value at its earlier state.
            objReg = Registry.CurrentUser.OpenSubKey("Software\CurrencyConverter", True)
            ' GetValue returns an Object. A missing value comes back as Nothing and converts to 0
            ' in this implicit conversion, and a stored value that can't convert to Integer throws
            ' and ends the reads here.
            intFrom = objReg.GetValue("From")
            intTo = objReg.GetValue("To")
            ' booInternet is tested with = True in Disclaimer and butConvert, so any stored value
            ' that doesn't compare equal to True, including a missing one, selects the offline,
            ' cached path.
            booInternet = objReg.GetValue("Internet")
            ' Reached only when all three reads succeed. Any exception above skips this Close.
            objReg.Close()
        Catch ex As Exception
        End Try

        'Update disclaimer
        Disclaimer()

        ' lstCurr holds 170 codes, and mnuCache walks them in this order, downloading one USD rate
        ' and writing one registry value for each. The progress bar maximum is taken from the
        ' list's count, so adding or removing a code here needs no other change. A code offered in
        ' the combo boxes gets a cached rate for offline use only if it also appears in this list.
        lstCurr.Add("AED")
        lstCurr.Add("AFN")
        lstCurr.Add("ALL")
        lstCurr.Add("AMD")
        lstCurr.Add("ANG")
        lstCurr.Add("AOA")
        lstCurr.Add("ARS")
        lstCurr.Add("AUD")
        lstCurr.Add("AWG")
        lstCurr.Add("AZN")
        lstCurr.Add("BAM")
        lstCurr.Add("BBD")
        lstCurr.Add("BDT")
        lstCurr.Add("BGN")
        lstCurr.Add("BHD")
        lstCurr.Add("BIF")
        lstCurr.Add("BMD")
        lstCurr.Add("BND")
        lstCurr.Add("BOB")
        lstCurr.Add("BRL")
        lstCurr.Add("BSD")
        lstCurr.Add("BTN")
        lstCurr.Add("BWP")
        lstCurr.Add("BYR")
        lstCurr.Add("BZD")
        lstCurr.Add("CAD")
        lstCurr.Add("CDF")
        lstCurr.Add("CHF")
        lstCurr.Add("CLP")
        lstCurr.Add("CNY")
        lstCurr.Add("COP")
        lstCurr.Add("CRC")
        lstCurr.Add("CUC")
        lstCurr.Add("CUP")
        lstCurr.Add("CVE")
        lstCurr.Add("CZK")
        lstCurr.Add("DJF")
        lstCurr.Add("DKK")
        lstCurr.Add("DOP")
        lstCurr.Add("DZD")
        lstCurr.Add("EEK")
        lstCurr.Add("EGP")
        lstCurr.Add("ERN")
        lstCurr.Add("ETB")
        lstCurr.Add("EUR")
        lstCurr.Add("FJD")
        lstCurr.Add("FKP")
        lstCurr.Add("GBP")
        lstCurr.Add("GEL")
        lstCurr.Add("GGP")
        lstCurr.Add("GHS")
        lstCurr.Add("GIP")
        lstCurr.Add("GMD")
        lstCurr.Add("GNF")
        lstCurr.Add("GTQ")
        lstCurr.Add("GYD")
        lstCurr.Add("HKD")
        lstCurr.Add("HNL")
        lstCurr.Add("HRK")
        lstCurr.Add("HTG")
        lstCurr.Add("HUF")
        lstCurr.Add("IDR")
        lstCurr.Add("ILS")
        lstCurr.Add("IMP")
        lstCurr.Add("INR")
        lstCurr.Add("IQD")
        lstCurr.Add("IRR")
        lstCurr.Add("ISK")
        lstCurr.Add("JEP")
        lstCurr.Add("JMD")
        lstCurr.Add("JOD")
        lstCurr.Add("JPY")
        lstCurr.Add("KES")
        lstCurr.Add("KGS")
        lstCurr.Add("KHR")
        lstCurr.Add("KMF")
        lstCurr.Add("KPW")
        lstCurr.Add("KRW")
        lstCurr.Add("KWD")
        lstCurr.Add("KYD")
        lstCurr.Add("KZT")
        lstCurr.Add("LAK")
        lstCurr.Add("LBP")
        lstCurr.Add("LKR")
        lstCurr.Add("LRD")
        lstCurr.Add("LSL")
        lstCurr.Add("LTL")
        lstCurr.Add("LVL")
        lstCurr.Add("LYD")
        lstCurr.Add("MAD")
        lstCurr.Add("MDL")
        lstCurr.Add("MGA")
        lstCurr.Add("MKD")
        lstCurr.Add("MMK")
        lstCurr.Add("MNT")
        lstCurr.Add("MOP")
        lstCurr.Add("MRO")
        lstCurr.Add("MUR")
        lstCurr.Add("MVR")
        lstCurr.Add("MWK")
        lstCurr.Add("MXN")
        lstCurr.Add("MYR")
        lstCurr.Add("MZN")
        lstCurr.Add("NAD")
        lstCurr.Add("NGN")
        lstCurr.Add("NIO")
        lstCurr.Add("NOK")
        lstCurr.Add("NPR")
        lstCurr.Add("NZD")
        lstCurr.Add("OMR")
        lstCurr.Add("PAB")
        lstCurr.Add("PEN")
        lstCurr.Add("PGK")
        lstCurr.Add("PHP")
        lstCurr.Add("PKR")
        lstCurr.Add("PLN")
        lstCurr.Add("PYG")
        lstCurr.Add("QAR")
        lstCurr.Add("RON")
        lstCurr.Add("RSD")
        lstCurr.Add("RUB")
        lstCurr.Add("RWF")
        lstCurr.Add("SAR")
        lstCurr.Add("SBD")
        lstCurr.Add("SCR")
        lstCurr.Add("SDG")
        lstCurr.Add("SEK")
        lstCurr.Add("SGD")
        lstCurr.Add("SHP")
        lstCurr.Add("SLL")
        lstCurr.Add("SOS")
        lstCurr.Add("SPL")
        lstCurr.Add("SRD")
        lstCurr.Add("STD")
        lstCurr.Add("SVC")
        lstCurr.Add("SYP")
        lstCurr.Add("SZL")
        lstCurr.Add("THB")
        lstCurr.Add("TJS")
        lstCurr.Add("TMM")
        lstCurr.Add("TMT")
        lstCurr.Add("TND")
        lstCurr.Add("TOP")
        lstCurr.Add("TRY")
        lstCurr.Add("TTD")
        lstCurr.Add("TVD")
        lstCurr.Add("TWD")
        lstCurr.Add("TZS")
        lstCurr.Add("UAH")
        lstCurr.Add("UGX")
        lstCurr.Add("USD")
        lstCurr.Add("UYU")
        lstCurr.Add("UZS")
        lstCurr.Add("VEF")
        lstCurr.Add("VND")
        lstCurr.Add("VUV")
        lstCurr.Add("WST")
        lstCurr.Add("XAF")
        lstCurr.Add("XAG")
        lstCurr.Add("XAU")
        lstCurr.Add("XCD")
        lstCurr.Add("XDR")
        lstCurr.Add("XOF")
        lstCurr.Add("XPD")
        lstCurr.Add("XPF")
        lstCurr.Add("XPT")
        lstCurr.Add("YER")
        lstCurr.Add("ZAR")
        lstCurr.Add("ZMK")
        lstCurr.Add("ZWD")

        ' The From list holds 301 entries, so saved indexes 0 to 300 are valid. butConvert reads
        ' only the first three characters of the chosen text, so each entry must begin with its
        ' three-letter code. The words after the code are for display only, which is why many
        ' places share one code, for example USD for the United States and its territories, and
        ' why each of them converts identically.
        objFrom.Items.Add("AFN Afghanistan, Afghani")
        objFrom.Items.Add("ALL Albania, Lek")
        objFrom.Items.Add("DZD Algeria, Dinar")
        ' Several entries carry the same code under different names. They are separate positions
        ' in the list, so a saved index points at one particular name even though the conversion
        ' depends only on the code.
        objFrom.Items.Add("USD America")
        objFrom.Items.Add("USD American Samoa, United States Dollar")
        objFrom.Items.Add("EUR Andorra, Euro")
        objFrom.Items.Add("AOA Angola, Kwanza")
        objFrom.Items.Add("XCD Anguilla, East Caribbean Dollar")
        objFrom.Items.Add("XCD Antigua and Barbuda, East Caribbean Dollar")
        objFrom.Items.Add("ARS Argentina, Peso")
        objFrom.Items.Add("AMD Armenia, Dram")
        objFrom.Items.Add("AWG Aruba, Guilder")
        objFrom.Items.Add("AUD Ashmore and Cartier Islands, Australia Dollar")
        objFrom.Items.Add("AUD Australia, Dollar")
        objFrom.Items.Add("EUR Austria, Euro")
        objFrom.Items.Add("AZN Azerbaijan, New Manat")
        objFrom.Items.Add("EUR Azores, Euro")
        objFrom.Items.Add("BSD Bahamas, Dollar")
        objFrom.Items.Add("BHD Bahrain, Dinar")
        objFrom.Items.Add("BBD Bajan")
        objFrom.Items.Add("EUR Balearic Islands, Euro")
        objFrom.Items.Add("BDT Bangladesh, Taka")
        objFrom.Items.Add("BBD Barbados, Dollar")
        objFrom.Items.Add("BYR Belarus, Ruble")
        objFrom.Items.Add("EUR Belgium, Euro")
        objFrom.Items.Add("BZD Belize, Dollar")
        objFrom.Items.Add("XOF Benin, CFA Franc BCEAO")
        objFrom.Items.Add("BMD Bermuda, Dollar")
        objFrom.Items.Add("INR Bhutan, India Rupee")
        objFrom.Items.Add("BTN Bhutan, Ngultrum")
        objFrom.Items.Add("BOB Bolivia, Boliviano")
        objFrom.Items.Add("ANG Bonaire, Netherlands Antilles Guilder")
        objFrom.Items.Add("BAM Bosnia and Herzegovina, Convertible Marka")
        objFrom.Items.Add("BWP Botswana, Pula")
        objFrom.Items.Add("BRL Brazil, Real")
        objFrom.Items.Add("GBP Britain")
        objFrom.Items.Add("GBP British Indian Ocean Territory, United Kingdom Pound")
        objFrom.Items.Add("USD British Indian Ocean Territory, United States Dollar")
        objFrom.Items.Add("USD British Virgin Islands, United States Dollar")
        objFrom.Items.Add("BND Brunei, Dollar")
        objFrom.Items.Add("SGD Brunei, Singapore Dollar")
        objFrom.Items.Add("BGN Bulgaria, Lev")
        objFrom.Items.Add("XOF Burkina Faso, CFA Franc BCEAO")
        objFrom.Items.Add("MMK Burma")
        objFrom.Items.Add("BIF Burundi, Franc")
        objFrom.Items.Add("KHR Cambodia, Riel")
        objFrom.Items.Add("XAF Cameroon, CFA Franc BEAC")
        objFrom.Items.Add("CAD Canada, Dollar")
        objFrom.Items.Add("EUR Canary Islands, Euro")
        objFrom.Items.Add("CVE Cape Verde, Escudo")
        objFrom.Items.Add("KYD Cayman Islands, Dollar")
        objFrom.Items.Add("XAF Central African Republic, CFA Franc BEAC")
        objFrom.Items.Add("XAF CFA Communauté Financière Africaine BEAC Franc")
        objFrom.Items.Add("XOF CFA Communauté Financière Africaine BCEAO Franc")
        objFrom.Items.Add("XAF Chad, CFA Franc BEAC")
        objFrom.Items.Add("CLP Chile, Peso")
        objFrom.Items.Add("CNY China, Yuan Renminbi")
        objFrom.Items.Add("AUD Christmas Island, Australia Dollar")
        objFrom.Items.Add("AUD Cocos")
        objFrom.Items.Add("COP Colombia, Peso")
        objFrom.Items.Add("XAF Communauté Financière Africaine BEAC Franc")
        objFrom.Items.Add("XOF Communauté Financière Africaine BCEAO Franc")
        objFrom.Items.Add("KMF Comoros, Franc")
        objFrom.Items.Add("XPF Comptoirs Français du Pacifique Franc")
        objFrom.Items.Add("XAF Congo/Brazzaville, CFA Franc BEAC")
        objFrom.Items.Add("CDF Congo/Kinshasa, Franc")
        objFrom.Items.Add("NZD Cook Islands, New Zealand Dollar")
        objFrom.Items.Add("AUD Coral Sea Islands, Australia Dollar")
        objFrom.Items.Add("CRC Costa Rica, Colon")
        objFrom.Items.Add("XOF Côte d'Ivoire, CFA Franc BCEAO")
        objFrom.Items.Add("HRK Croatia, Kuna")
        objFrom.Items.Add("CUC Cuba, Convertible Peso")
        objFrom.Items.Add("CUP Cuba, Peso")
        objFrom.Items.Add("ANG Curaço, Netherlands Antilles Guilder")
        objFrom.Items.Add("EUR Cyprus, Euro")
        objFrom.Items.Add("CZK Czech Republic, Koruna")
        objFrom.Items.Add("DKK Denmark, Krone")
        objFrom.Items.Add("DJF Djibouti, Franc")
        objFrom.Items.Add("XCD Dominica, East Caribbean Dollar")
        objFrom.Items.Add("DOP Dominican Republic, Peso")
        objFrom.Items.Add("EUR Dutch")
        objFrom.Items.Add("XCD East Caribbean Dollar")
        objFrom.Items.Add("USD East Timor, United States Dollar")
        objFrom.Items.Add("USD Ecuador, United States Dollar")
        objFrom.Items.Add("EGP Egypt, Pound")
        objFrom.Items.Add("SVC El Salvador, Colon")
        objFrom.Items.Add("USD El Salvador, United States Dollar")
        objFrom.Items.Add("GBP England")
        objFrom.Items.Add("XAF Equatorial Guinea, CFA Franc BEAC")
        objFrom.Items.Add("ERN Eritrea, Nakfa")
        objFrom.Items.Add("EEK Estonia, Kroon")
        objFrom.Items.Add("ETB Ethiopia, Birr")
        objFrom.Items.Add("EUR Euro")
        objFrom.Items.Add("EUR Europa Island, Euro")
        objFrom.Items.Add("FKP Falkland Islands, Pound")
        objFrom.Items.Add("DKK Faroe Islands, Denmark Krone")
        objFrom.Items.Add("FJD Fiji, Dollar")
        objFrom.Items.Add("EUR Finland, Euro")
        objFrom.Items.Add("EUR France, Euro")
        objFrom.Items.Add("EUR French Guiana, Euro")
        objFrom.Items.Add("XPF French Polynesia, Comptoirs Français du Pacifique Franc")
        objFrom.Items.Add("EUR French Southern and Antarctic Lands, Euro")
        objFrom.Items.Add("XAF Gabon, CFA Franc BEAC")
        objFrom.Items.Add("GMD Gambia, Dalasi")
        objFrom.Items.Add("ILS Gaza Strip, Israel New Shekel")
        objFrom.Items.Add("GEL Georgia, Lari")
        objFrom.Items.Add("EUR Germany, Euro")
        objFrom.Items.Add("GHS Ghana, Cedi")
        objFrom.Items.Add("GIP Gibraltar, Pound")
        objFrom.Items.Add("XAU Gold Ounce")
        objFrom.Items.Add("GBP Great Britain")
        objFrom.Items.Add("EUR Greece, Euro")
        objFrom.Items.Add("DKK Greenland, Denmark Krone")
        objFrom.Items.Add("XCD Grenada, East Caribbean Dollar")
        objFrom.Items.Add("EUR Guadeloupe, Euro")
        objFrom.Items.Add("USD Guam, United States Dollar")
        objFrom.Items.Add("GTQ Guatemala, Quetzal")
        objFrom.Items.Add("GGP Guernsey, Pound")
        objFrom.Items.Add("GNF Guinea, Franc")
        objFrom.Items.Add("XOF Guinea-Bissau, CFA Franc BCEAO")
        objFrom.Items.Add("GYD Guyana, Dollar")
        objFrom.Items.Add("HTG Haiti, Gourde")
        objFrom.Items.Add("EUR Holland")
        objFrom.Items.Add("EUR Holy See")
        objFrom.Items.Add("HNL Honduras, Lempira")
        objFrom.Items.Add("HKD Hong Kong, Dollar")
        objFrom.Items.Add("HUF Hungary, Forint")
        objFrom.Items.Add("ISK Iceland, Krona")
        objFrom.Items.Add("INR India, Rupee")
        objFrom.Items.Add("IDR Indonesia, Rupiah")
        objFrom.Items.Add("XDR International Monetary Fund Special Drawing Right")
        objFrom.Items.Add("IRR Iran, Rial")
        objFrom.Items.Add("IQD Iraq, Dinar")
        objFrom.Items.Add("EUR Ireland, Euro")
        objFrom.Items.Add("FKP Islas Malvinas")
        objFrom.Items.Add("IMP Isle of Man, Pound")
        objFrom.Items.Add("ILS Israel, New Shekel")
        objFrom.Items.Add("EUR Italy, Euro")
        objFrom.Items.Add("XOF Ivory Coast")
        objFrom.Items.Add("JMD Jamaica, Dollar")
        objFrom.Items.Add("JPY Japan, Yen")
        objFrom.Items.Add("JEP Jersey, Pound")
        objFrom.Items.Add("USD Johnson, United States Dollar")
        objFrom.Items.Add("JOD Jordan, Dinar")
        objFrom.Items.Add("EUR Juan de Nova, Euro")
        objFrom.Items.Add("KZT Kazakhstan, Tenge")
        objFrom.Items.Add("KES Kenya, Shilling")
        objFrom.Items.Add("AUD Kiribati, Australia Dollar")
        objFrom.Items.Add("KWD Kuwait, Dinar")
        objFrom.Items.Add("KGS Kyrgyzstan, Som")
        objFrom.Items.Add("LAK Laos, Kip")
        objFrom.Items.Add("LVL Latvia, Lat")
        objFrom.Items.Add("LBP Lebanon, Pound")
        objFrom.Items.Add("LSL Lesotho, Loti")
        objFrom.Items.Add("LRD Liberia, Dollar")
        objFrom.Items.Add("LYD Libya, Dinar")
        objFrom.Items.Add("CHF Liechtenstein, Switzerland Franc")
        objFrom.Items.Add("LTL Lithuania, Litas")
        objFrom.Items.Add("EUR Luxembourg, Euro")
        objFrom.Items.Add("MOP Macau, Pataca")
        objFrom.Items.Add("MKD Macedonia, Denar")
        objFrom.Items.Add("MGA Madagascar, Ariary")
        objFrom.Items.Add("EUR Madeira Islands, Euro")
        objFrom.Items.Add("MWK Malawi, Kwacha")
        objFrom.Items.Add("MYR Malaysia, Ringgit")
        objFrom.Items.Add("MVR Maldives, Rufiyaa")
        objFrom.Items.Add("XOF Mali, CFA Franc BCEAO")
        objFrom.Items.Add("EUR Malta, Euro")
        objFrom.Items.Add("FKP Malvinas")
        objFrom.Items.Add("USD Marshall Islands, United States Dollar")
        objFrom.Items.Add("EUR Martinique, Euro")
        objFrom.Items.Add("MRO Mauritania, Ouguiya")
        objFrom.Items.Add("MUR Mauritius, Rupee")
        objFrom.Items.Add("EUR Mayotte, Euro")
        objFrom.Items.Add("MXN Mexico, Peso")
        objFrom.Items.Add("USD Micronesia, United States Dollar")
        objFrom.Items.Add("USD Midway Islands, United States Dollar")
        objFrom.Items.Add("MDL Moldova, Leu")
        objFrom.Items.Add("EUR Monaco, Euro")
        objFrom.Items.Add("MNT Mongolia, Tughrik")
        objFrom.Items.Add("EUR Montenegro, Euro")
        objFrom.Items.Add("XCD Montserrat, East Caribbean Dollar")
        objFrom.Items.Add("MAD Morocco, Dirham")
        objFrom.Items.Add("MZN Mozambique, Metical")
        objFrom.Items.Add("MMK Myanmar")
        objFrom.Items.Add("NAD Namibia, Dollar")
        objFrom.Items.Add("AUD Nauru, Australia Dollar")
        objFrom.Items.Add("HTG Navassa, Haiti Gourde")
        objFrom.Items.Add("USD Navassa, United States Dollar")
        objFrom.Items.Add("NPR Nepal, Rupee")
        objFrom.Items.Add("ANG Netherlands Antilles, Guilder")
        objFrom.Items.Add("EUR Netherlands, Euro")
        objFrom.Items.Add("XPF New Caledonia, Comptoirs Français du Pacifique Franc")
        objFrom.Items.Add("NZD New Zealand, Dollar")
        objFrom.Items.Add("NIO Nicaragua, Cordoba")
        objFrom.Items.Add("XOF Niger, CFA Franc BCEAO")
        objFrom.Items.Add("NGN Nigeria, Naira")
        objFrom.Items.Add("NZD Niue, New Zealand Dollar")
        objFrom.Items.Add("AUD Norfolk Island, Australia Dollar")
        objFrom.Items.Add("KPW North Korea, Won")
        objFrom.Items.Add("USD Northern Mariana Islands, United States Dollar")
        objFrom.Items.Add("NOK Norway, Krone")
        objFrom.Items.Add("OMR Oman, Rial")
        objFrom.Items.Add("PKR Pakistan, Rupee")
        objFrom.Items.Add("USD Palau, United States Dollar")
        objFrom.Items.Add("XPD Palladium Ounce")
        objFrom.Items.Add("PAB Panama, Balboa")
        objFrom.Items.Add("USD Panama, United States Dollar")
        objFrom.Items.Add("PGK Papua New Guinea, Kina")
        objFrom.Items.Add("CNY Paracel Islands, China Yuan Renminbi")
        objFrom.Items.Add("VND Paracel Islands, Vietnam Dong")
        objFrom.Items.Add("PYG Paraguay, Guarani")
        objFrom.Items.Add("PEN Peru, Nuevo Sol")
        objFrom.Items.Add("PHP Philippines, Peso")
        objFrom.Items.Add("NZD Pitcairn, New Zealand Dollar")
        objFrom.Items.Add("XPT Platinum Ounce")
        objFrom.Items.Add("PLN Poland, Zloty")
        objFrom.Items.Add("EUR Portugal, Euro")
        objFrom.Items.Add("USD Puerto Rico, United States Dollar")
        objFrom.Items.Add("QAR Qatar, Riyal")
        objFrom.Items.Add("EUR Réunion, Euro")
        objFrom.Items.Add("RON Romania, New Leu")
        objFrom.Items.Add("RUB Russia, Ruble")
        objFrom.Items.Add("RWF Rwanda, Franc")
        objFrom.Items.Add("ANG Saba, Netherlands Antilles Guilder")
        objFrom.Items.Add("SHP Saint Helena, Pound")
        objFrom.Items.Add("XCD Saint Kitts and Nevis, East Caribbean Dollar")
        objFrom.Items.Add("XCD Saint Lucia, East Caribbean Dollar")
        objFrom.Items.Add("EUR Saint Pierre and Miquelon, Euro")
        objFrom.Items.Add("XCD Saint Vincent and The Grenadines, East Caribbean Dollar")
        objFrom.Items.Add("EUR Saint-Martin, Euro")
        objFrom.Items.Add("WST Samoa, Tala")
        objFrom.Items.Add("EUR San Marino, Euro")
        objFrom.Items.Add("STD São Tome and Principe, Dobra")
        objFrom.Items.Add("SAR Saudi Arabia, Riyal")
        objFrom.Items.Add("GBP Scotland")
        objFrom.Items.Add("SPL Seborga, Luigino")
        objFrom.Items.Add("XOF Senegal, CFA Franc BCEAO")
        objFrom.Items.Add("RSD Serbia, Dinar")
        objFrom.Items.Add("SCR Seychelles, Rupee")
        objFrom.Items.Add("SLL Sierra Leone, Leone")
        objFrom.Items.Add("XAG Silver Ounce")
        objFrom.Items.Add("SGD Singapore, Dollar")
        objFrom.Items.Add("ANG Sint Eustatius, Netherlands Antilles Guilder")
        objFrom.Items.Add("ANG Sint Maarten, Netherlands Antilles Guilder")
        objFrom.Items.Add("EUR Slovakia, Euro")
        objFrom.Items.Add("EUR Slovenia, Euro")
        objFrom.Items.Add("SBD Solomon Islands, Dollar")
        objFrom.Items.Add("SOS Somalia, Shilling")
        objFrom.Items.Add("ZAR South Africa, Rand")
        objFrom.Items.Add("GBP South Georgia, United Kingdom Pound")
        objFrom.Items.Add("KRW South Korea, Won")
        objFrom.Items.Add("GBP South Sandwich Islands, United Kingdom Pound")
        objFrom.Items.Add("EUR Spain, Euro")
        objFrom.Items.Add("LKR Sri Lanka, Rupee")
        objFrom.Items.Add("SDG Sudan, Pound")
        objFrom.Items.Add("SRD Suriname, Dollar")
        objFrom.Items.Add("NOK Svalbard and Jan Mayen, Norway Krone")
        objFrom.Items.Add("SZL Swaziland, Lilangeni")
        objFrom.Items.Add("ZAR Swaziland, South Africa Rand")
        objFrom.Items.Add("SEK Sweden, Krona")
        objFrom.Items.Add("CHF Switzerland, Franc")
        objFrom.Items.Add("SYP Syria, Pound")
        objFrom.Items.Add("TWD Taiwan, New Dollar")
        objFrom.Items.Add("TJS Tajikistan, Somoni")
        objFrom.Items.Add("RUB Tajikistan, Russia Ruble")
        objFrom.Items.Add("TZS Tanzania, Shilling")
        objFrom.Items.Add("THB Thailand, Baht")
        objFrom.Items.Add("XOF Togo, CFA Franc BCEAO")
        objFrom.Items.Add("NZD Tokelau, New Zealand Dollar")
        objFrom.Items.Add("TOP Tonga, Pa'anga")
        objFrom.Items.Add("MDL Transnistria, Moldova Leu")
        objFrom.Items.Add("TTD Trinidad and Tobago, Dollar")
        objFrom.Items.Add("TND Tunisia, Dinar")
        objFrom.Items.Add("TRY Turkey, Lira")
        objFrom.Items.Add("TMT Turkmenistan, New Manat")
        objFrom.Items.Add("TMM Turkmenistan, Manat")
        objFrom.Items.Add("USD Turks and Caicos Islands, United States Dollar")
        objFrom.Items.Add("AUD Tuvalu, Australia Dollar")
        objFrom.Items.Add("TVD Tuvalu, Dollar")
        objFrom.Items.Add("UGX Uganda, Shilling")
        objFrom.Items.Add("UAH Ukraine, Hryvna")
        objFrom.Items.Add("AED United Arab Emirates, Dirham")
        objFrom.Items.Add("GBP United Kingdom, Pound")
        objFrom.Items.Add("USD United States, Dollar")
        objFrom.Items.Add("UYU Uruguay, Peso")
        objFrom.Items.Add("UZS Uzbekistan, Som")
        objFrom.Items.Add("VUV Vanuatu, Vatu")
        objFrom.Items.Add("EUR Vatican City, Euro")
        objFrom.Items.Add("VEF Venezuela, Bolivar Fuerte")
        objFrom.Items.Add("VND Vietnam, Dong")
        objFrom.Items.Add("USD Virgin Islands, United States Dollar")
        objFrom.Items.Add("USD Wake Island, United States Dollar")
        objFrom.Items.Add("XPF Wallis and Futuna Islands, Comptoirs Français du Pacifique Franc")
        objFrom.Items.Add("ILS West Bank, Israel New Shekel")
        objFrom.Items.Add("JOD West Bank, Jordan Dinar")
        objFrom.Items.Add("MAD Western Sahara, Morocco Dirham")
        objFrom.Items.Add("WST Samoa, Tala")
        objFrom.Items.Add("YER Yemen, Rial")
        objFrom.Items.Add("ZMK Zambia, Kwacha")
        objFrom.Items.Add("ZWD Zimbabwe, Dollar")

        ' Mirrors the From list entry for entry. Each combo box's saved index is applied to its
        ' own list, so keeping both lists in the same order makes an index mean the same place in
        ' either one. Inserting or removing an entry shifts every later index, and a previously
        ' saved From or To value then selects a different entry.
        objTo.Items.Add("AFN Afghanistan, Afghani")
        objTo.Items.Add("ALL Albania, Lek")
        objTo.Items.Add("DZD Algeria, Dinar")
        objTo.Items.Add("USD America")
        objTo.Items.Add("USD American Samoa, United States Dollar")
        objTo.Items.Add("EUR Andorra, Euro")
        objTo.Items.Add("AOA Angola, Kwanza")
        objTo.Items.Add("XCD Anguilla, East Caribbean Dollar")
        objTo.Items.Add("XCD Antigua and Barbuda, East Caribbean Dollar")
        objTo.Items.Add("ARS Argentina, Peso")
        objTo.Items.Add("AMD Armenia, Dram")
        objTo.Items.Add("AWG Aruba, Guilder")
        objTo.Items.Add("AUD Ashmore and Cartier Islands, Australia Dollar")
        objTo.Items.Add("AUD Australia, Dollar")
        objTo.Items.Add("EUR Austria, Euro")
        objTo.Items.Add("AZN Azerbaijan, New Manat")
        objTo.Items.Add("EUR Azores, Euro")
        objTo.Items.Add("BSD Bahamas, Dollar")
        objTo.Items.Add("BHD Bahrain, Dinar")
        objTo.Items.Add("BBD Bajan")
        objTo.Items.Add("EUR Balearic Islands, Euro")
        objTo.Items.Add("BDT Bangladesh, Taka")
        objTo.Items.Add("BBD Barbados, Dollar")
        objTo.Items.Add("BYR Belarus, Ruble")
        objTo.Items.Add("EUR Belgium, Euro")
        objTo.Items.Add("BZD Belize, Dollar")
        objTo.Items.Add("XOF Benin, CFA Franc BCEAO")
        objTo.Items.Add("BMD Bermuda, Dollar")
        objTo.Items.Add("INR Bhutan, India Rupee")
        objTo.Items.Add("BTN Bhutan, Ngultrum")
        objTo.Items.Add("BOB Bolivia, Boliviano")
        objTo.Items.Add("ANG Bonaire, Netherlands Antilles Guilder")
        objTo.Items.Add("BAM Bosnia and Herzegovina, Convertible Marka")
        objTo.Items.Add("BWP Botswana, Pula")
        objTo.Items.Add("BRL Brazil, Real")
        objTo.Items.Add("GBP Britain")
        objTo.Items.Add("GBP British Indian Ocean Territory, United Kingdom Pound")
        objTo.Items.Add("USD British Indian Ocean Territory, United States Dollar")
        objTo.Items.Add("USD British Virgin Islands, United States Dollar")
        objTo.Items.Add("BND Brunei, Dollar")
        objTo.Items.Add("SGD Brunei, Singapore Dollar")
        objTo.Items.Add("BGN Bulgaria, Lev")
        objTo.Items.Add("XOF Burkina Faso, CFA Franc BCEAO")
        objTo.Items.Add("MMK Burma")
        objTo.Items.Add("BIF Burundi, Franc")
        objTo.Items.Add("KHR Cambodia, Riel")
        objTo.Items.Add("XAF Cameroon, CFA Franc BEAC")
        objTo.Items.Add("CAD Canada, Dollar")
        objTo.Items.Add("EUR Canary Islands, Euro")
        objTo.Items.Add("CVE Cape Verde, Escudo")
        objTo.Items.Add("KYD Cayman Islands, Dollar")
        objTo.Items.Add("XAF Central African Republic, CFA Franc BEAC")
        objTo.Items.Add("XAF CFA Communauté Financière Africaine BEAC Franc")
        objTo.Items.Add("XOF CFA Communauté Financière Africaine BCEAO Franc")
        objTo.Items.Add("XAF Chad, CFA Franc BEAC")
        objTo.Items.Add("CLP Chile, Peso")
        objTo.Items.Add("CNY China, Yuan Renminbi")
        objTo.Items.Add("AUD Christmas Island, Australia Dollar")
        objTo.Items.Add("AUD Cocos")
        objTo.Items.Add("COP Colombia, Peso")
        objTo.Items.Add("XAF Communauté Financière Africaine BEAC Franc")
        objTo.Items.Add("XOF Communauté Financière Africaine BCEAO Franc")
        objTo.Items.Add("KMF Comoros, Franc")
        objTo.Items.Add("XPF Comptoirs Français du Pacifique Franc")
        objTo.Items.Add("XAF Congo/Brazzaville, CFA Franc BEAC")
        objTo.Items.Add("CDF Congo/Kinshasa, Franc")
        objTo.Items.Add("NZD Cook Islands, New Zealand Dollar")
        objTo.Items.Add("AUD Coral Sea Islands, Australia Dollar")
        objTo.Items.Add("CRC Costa Rica, Colon")
        objTo.Items.Add("XOF Côte d'Ivoire, CFA Franc BCEAO")
        objTo.Items.Add("HRK Croatia, Kuna")
        objTo.Items.Add("CUC Cuba, Convertible Peso")
        objTo.Items.Add("CUP Cuba, Peso")
        objTo.Items.Add("ANG Curaço, Netherlands Antilles Guilder")
        objTo.Items.Add("EUR Cyprus, Euro")
        objTo.Items.Add("CZK Czech Republic, Koruna")
        objTo.Items.Add("DKK Denmark, Krone")
        objTo.Items.Add("DJF Djibouti, Franc")
        objTo.Items.Add("XCD Dominica, East Caribbean Dollar")
        objTo.Items.Add("DOP Dominican Republic, Peso")
        objTo.Items.Add("EUR Dutch")
        objTo.Items.Add("XCD East Caribbean Dollar")
        objTo.Items.Add("USD East Timor, United States Dollar")
        objTo.Items.Add("USD Ecuador, United States Dollar")
        objTo.Items.Add("EGP Egypt, Pound")
        objTo.Items.Add("SVC El Salvador, Colon")
        objTo.Items.Add("USD El Salvador, United States Dollar")
        objTo.Items.Add("GBP England")
        objTo.Items.Add("XAF Equatorial Guinea, CFA Franc BEAC")
        objTo.Items.Add("ERN Eritrea, Nakfa")
        objTo.Items.Add("EEK Estonia, Kroon")
        objTo.Items.Add("ETB Ethiopia, Birr")
        objTo.Items.Add("EUR Euro")
        objTo.Items.Add("EUR Europa Island, Euro")
        objTo.Items.Add("FKP Falkland Islands, Pound")
        objTo.Items.Add("DKK Faroe Islands, Denmark Krone")
        objTo.Items.Add("FJD Fiji, Dollar")
        objTo.Items.Add("EUR Finland, Euro")
        objTo.Items.Add("EUR France, Euro")
        objTo.Items.Add("EUR French Guiana, Euro")
        objTo.Items.Add("XPF French Polynesia, Comptoirs Français du Pacifique Franc")
        objTo.Items.Add("EUR French Southern and Antarctic Lands, Euro")
        objTo.Items.Add("XAF Gabon, CFA Franc BEAC")
        objTo.Items.Add("GMD Gambia, Dalasi")
        objTo.Items.Add("ILS Gaza Strip, Israel New Shekel")
        objTo.Items.Add("GEL Georgia, Lari")
        objTo.Items.Add("EUR Germany, Euro")
        objTo.Items.Add("GHS Ghana, Cedi")
        objTo.Items.Add("GIP Gibraltar, Pound")
        objTo.Items.Add("XAU Gold Ounce")
        objTo.Items.Add("GBP Great Britain")
        objTo.Items.Add("EUR Greece, Euro")
        objTo.Items.Add("DKK Greenland, Denmark Krone")
        objTo.Items.Add("XCD Grenada, East Caribbean Dollar")
        objTo.Items.Add("EUR Guadeloupe, Euro")
        objTo.Items.Add("USD Guam, United States Dollar")
        objTo.Items.Add("GTQ Guatemala, Quetzal")
        objTo.Items.Add("GGP Guernsey, Pound")
        objTo.Items.Add("GNF Guinea, Franc")
        objTo.Items.Add("XOF Guinea-Bissau, CFA Franc BCEAO")
        objTo.Items.Add("GYD Guyana, Dollar")
        objTo.Items.Add("HTG Haiti, Gourde")
        objTo.Items.Add("EUR Holland")
        objTo.Items.Add("EUR Holy See")
        objTo.Items.Add("HNL Honduras, Lempira")
        objTo.Items.Add("HKD Hong Kong, Dollar")
        objTo.Items.Add("HUF Hungary, Forint")
        objTo.Items.Add("ISK Iceland, Krona")
        objTo.Items.Add("INR India, Rupee")
        objTo.Items.Add("IDR Indonesia, Rupiah")
        objTo.Items.Add("XDR International Monetary Fund Special Drawing Right")
        objTo.Items.Add("IRR Iran, Rial")
        objTo.Items.Add("IQD Iraq, Dinar")
        objTo.Items.Add("EUR Ireland, Euro")
        objTo.Items.Add("FKP Islas Malvinas")
        objTo.Items.Add("IMP Isle of Man, Pound")
        objTo.Items.Add("ILS Israel, New Shekel")
        objTo.Items.Add("EUR Italy, Euro")
        objTo.Items.Add("XOF Ivory Coast")
        objTo.Items.Add("JMD Jamaica, Dollar")
        objTo.Items.Add("JPY Japan, Yen")
        objTo.Items.Add("JEP Jersey, Pound")
        objTo.Items.Add("USD Johnson, United States Dollar")
        objTo.Items.Add("JOD Jordan, Dinar")
        objTo.Items.Add("EUR Juan de Nova, Euro")
        objTo.Items.Add("KZT Kazakhstan, Tenge")
        objTo.Items.Add("KES Kenya, Shilling")
        objTo.Items.Add("AUD Kiribati, Australia Dollar")
        objTo.Items.Add("KWD Kuwait, Dinar")
        objTo.Items.Add("KGS Kyrgyzstan, Som")
        objTo.Items.Add("LAK Laos, Kip")
        objTo.Items.Add("LVL Latvia, Lat")
        objTo.Items.Add("LBP Lebanon, Pound")
        objTo.Items.Add("LSL Lesotho, Loti")
        objTo.Items.Add("LRD Liberia, Dollar")
        objTo.Items.Add("LYD Libya, Dinar")
        objTo.Items.Add("CHF Liechtenstein, Switzerland Franc")
        objTo.Items.Add("LTL Lithuania, Litas")
        objTo.Items.Add("EUR Luxembourg, Euro")
        objTo.Items.Add("MOP Macau, Pataca")
        objTo.Items.Add("MKD Macedonia, Denar")
        objTo.Items.Add("MGA Madagascar, Ariary")
        objTo.Items.Add("EUR Madeira Islands, Euro")
        objTo.Items.Add("MWK Malawi, Kwacha")
        objTo.Items.Add("MYR Malaysia, Ringgit")
        objTo.Items.Add("MVR Maldives, Rufiyaa")
        objTo.Items.Add("XOF Mali, CFA Franc BCEAO")
        objTo.Items.Add("EUR Malta, Euro")
        objTo.Items.Add("FKP Malvinas")
        objTo.Items.Add("USD Marshall Islands, United States Dollar")
        objTo.Items.Add("EUR Martinique, Euro")
        objTo.Items.Add("MRO Mauritania, Ouguiya")
        objTo.Items.Add("MUR Mauritius, Rupee")
        objTo.Items.Add("EUR Mayotte, Euro")
        objTo.Items.Add("MXN Mexico, Peso")
        objTo.Items.Add("USD Micronesia, United States Dollar")
        objTo.Items.Add("USD Midway Islands, United States Dollar")
        objTo.Items.Add("MDL Moldova, Leu")
        objTo.Items.Add("EUR Monaco, Euro")
        objTo.Items.Add("MNT Mongolia, Tughrik")
        objTo.Items.Add("EUR Montenegro, Euro")
        objTo.Items.Add("XCD Montserrat, East Caribbean Dollar")
        objTo.Items.Add("MAD Morocco, Dirham")
        objTo.Items.Add("MZN Mozambique, Metical")
        objTo.Items.Add("MMK Myanmar")
        objTo.Items.Add("NAD Namibia, Dollar")
        objTo.Items.Add("AUD Nauru, Australia Dollar")
        objTo.Items.Add("HTG Navassa, Haiti Gourde")
        objTo.Items.Add("USD Navassa, United States Dollar")
        objTo.Items.Add("NPR Nepal, Rupee")
        objTo.Items.Add("ANG Netherlands Antilles, Guilder")
        objTo.Items.Add("EUR Netherlands, Euro")
        objTo.Items.Add("XPF New Caledonia, Comptoirs Français du Pacifique Franc")
        objTo.Items.Add("NZD New Zealand, Dollar")
        objTo.Items.Add("NIO Nicaragua, Cordoba")
        objTo.Items.Add("XOF Niger, CFA Franc BCEAO")
        objTo.Items.Add("NGN Nigeria, Naira")
        objTo.Items.Add("NZD Niue, New Zealand Dollar")
        objTo.Items.Add("AUD Norfolk Island, Australia Dollar")
        objTo.Items.Add("KPW North Korea, Won")
        objTo.Items.Add("USD Northern Mariana Islands, United States Dollar")
        objTo.Items.Add("NOK Norway, Krone")
        objTo.Items.Add("OMR Oman, Rial")
        objTo.Items.Add("PKR Pakistan, Rupee")
        objTo.Items.Add("USD Palau, United States Dollar")
        objTo.Items.Add("XPD Palladium Ounce")
        objTo.Items.Add("PAB Panama, Balboa")
        objTo.Items.Add("USD Panama, United States Dollar")
        objTo.Items.Add("PGK Papua New Guinea, Kina")
        objTo.Items.Add("CNY Paracel Islands, China Yuan Renminbi")
        objTo.Items.Add("VND Paracel Islands, Vietnam Dong")
        objTo.Items.Add("PYG Paraguay, Guarani")
        objTo.Items.Add("PEN Peru, Nuevo Sol")
        objTo.Items.Add("PHP Philippines, Peso")
        objTo.Items.Add("NZD Pitcairn, New Zealand Dollar")
        objTo.Items.Add("XPT Platinum Ounce")
        objTo.Items.Add("PLN Poland, Zloty")
        objTo.Items.Add("EUR Portugal, Euro")
        objTo.Items.Add("USD Puerto Rico, United States Dollar")
        objTo.Items.Add("QAR Qatar, Riyal")
        objTo.Items.Add("EUR Réunion, Euro")
        objTo.Items.Add("RON Romania, New Leu")
        objTo.Items.Add("RUB Russia, Ruble")
        objTo.Items.Add("RWF Rwanda, Franc")
        objTo.Items.Add("ANG Saba, Netherlands Antilles Guilder")
        objTo.Items.Add("SHP Saint Helena, Pound")
        objTo.Items.Add("XCD Saint Kitts and Nevis, East Caribbean Dollar")
        objTo.Items.Add("XCD Saint Lucia, East Caribbean Dollar")
        objTo.Items.Add("EUR Saint Pierre and Miquelon, Euro")
        objTo.Items.Add("XCD Saint Vincent and The Grenadines, East Caribbean Dollar")
        objTo.Items.Add("EUR Saint-Martin, Euro")
        objTo.Items.Add("WST Samoa, Tala")
        objTo.Items.Add("EUR San Marino, Euro")
        objTo.Items.Add("STD São Tome and Principe, Dobra")
        objTo.Items.Add("SAR Saudi Arabia, Riyal")
        objTo.Items.Add("GBP Scotland")
        objTo.Items.Add("SPL Seborga, Luigino")
        objTo.Items.Add("XOF Senegal, CFA Franc BCEAO")
        objTo.Items.Add("RSD Serbia, Dinar")
        objTo.Items.Add("SCR Seychelles, Rupee")
        objTo.Items.Add("SLL Sierra Leone, Leone")
        objTo.Items.Add("XAG Silver Ounce")
        objTo.Items.Add("SGD Singapore, Dollar")
        objTo.Items.Add("ANG Sint Eustatius, Netherlands Antilles Guilder")
        objTo.Items.Add("ANG Sint Maarten, Netherlands Antilles Guilder")
        objTo.Items.Add("EUR Slovakia, Euro")
        objTo.Items.Add("EUR Slovenia, Euro")
        objTo.Items.Add("SBD Solomon Islands, Dollar")
        objTo.Items.Add("SOS Somalia, Shilling")
        objTo.Items.Add("ZAR South Africa, Rand")
        objTo.Items.Add("GBP South Georgia, United Kingdom Pound")
        objTo.Items.Add("KRW South Korea, Won")
        objTo.Items.Add("GBP South Sandwich Islands, United Kingdom Pound")
        objTo.Items.Add("EUR Spain, Euro")
        objTo.Items.Add("LKR Sri Lanka, Rupee")
        objTo.Items.Add("SDG Sudan, Pound")
        objTo.Items.Add("SRD Suriname, Dollar")
        objTo.Items.Add("NOK Svalbard and Jan Mayen, Norway Krone")
        objTo.Items.Add("SZL Swaziland, Lilangeni")
        objTo.Items.Add("ZAR Swaziland, South Africa Rand")
        objTo.Items.Add("SEK Sweden, Krona")
        objTo.Items.Add("CHF Switzerland, Franc")
        objTo.Items.Add("SYP Syria, Pound")
        objTo.Items.Add("TWD Taiwan, New Dollar")
        objTo.Items.Add("TJS Tajikistan, Somoni")
        objTo.Items.Add("RUB Tajikistan, Russia Ruble")
        objTo.Items.Add("TZS Tanzania, Shilling")
        objTo.Items.Add("THB Thailand, Baht")
        objTo.Items.Add("XOF Togo, CFA Franc BCEAO")
        objTo.Items.Add("NZD Tokelau, New Zealand Dollar")
        objTo.Items.Add("TOP Tonga, Pa'anga")
        objTo.Items.Add("MDL Transnistria, Moldova Leu")
        objTo.Items.Add("TTD Trinidad and Tobago, Dollar")
        objTo.Items.Add("TND Tunisia, Dinar")
        objTo.Items.Add("TRY Turkey, Lira")
        objTo.Items.Add("TMT Turkmenistan, New Manat")
        objTo.Items.Add("TMM Turkmenistan, Manat")
        objTo.Items.Add("USD Turks and Caicos Islands, United States Dollar")
        objTo.Items.Add("AUD Tuvalu, Australia Dollar")
        objTo.Items.Add("TVD Tuvalu, Dollar")
        objTo.Items.Add("UGX Uganda, Shilling")
        objTo.Items.Add("UAH Ukraine, Hryvna")
        objTo.Items.Add("AED United Arab Emirates, Dirham")
        objTo.Items.Add("GBP United Kingdom, Pound")
        objTo.Items.Add("USD United States, Dollar")
        objTo.Items.Add("UYU Uruguay, Peso")
        objTo.Items.Add("UZS Uzbekistan, Som")
        objTo.Items.Add("VUV Vanuatu, Vatu")
        objTo.Items.Add("EUR Vatican City, Euro")
        objTo.Items.Add("VEF Venezuela, Bolivar Fuerte")
        objTo.Items.Add("VND Vietnam, Dong")
        objTo.Items.Add("USD Virgin Islands, United States Dollar")
        objTo.Items.Add("USD Wake Island, United States Dollar")
        objTo.Items.Add("XPF Wallis and Futuna Islands, Comptoirs Français du Pacifique Franc")
        objTo.Items.Add("ILS West Bank, Israel New Shekel")
        objTo.Items.Add("JOD West Bank, Jordan Dinar")
        objTo.Items.Add("MAD Western Sahara, Morocco Dirham")
        objTo.Items.Add("WST Samoa, Tala")
        objTo.Items.Add("YER Yemen, Rial")
        objTo.Items.Add("ZMK Zambia, Kwacha")
        objTo.Items.Add("ZWD Zimbabwe, Dollar")

        'Set default values from registry if applicable
        objFrom.SelectedIndex = intFrom
        ' Applies the indexes read from the registry, 0 when nothing was read. A value outside 0
        ' to 300 throws here, outside the Try above, so any index written for these combo boxes
        ' must stay within the list's range.
        objTo.SelectedIndex = intTo

        ' Processes queued window messages before Load returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Converts objAmount into the target currency. With booInternet true, it fetches a one-unit
    ''' rate for the selected pair. Otherwise it works through the USD-based rates cached by
    ''' mnuCache, so offline conversion only gives figures after a refresh has stored rates for both
    ''' codes.
    ''' </summary>
    Private Sub butConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConvert.Click

        ' Mid is 1-based. For the entry "EUR Germany, Euro", Mid(text, 1, 3) gives "EUR". The code
        ' comes from the displayed text, not from SelectedIndex.
        Dim strFrom As String = Mid(objFrom.Text, 1, 3)
        ' Reused for several stages: the downloaded page, then the slice holding the rate, and in
        ' the offline branch the intermediate amounts produced by Str.
        Dim strDynamic As String
        Dim strTo As String = Mid(objTo.Text, 1, 3)
        ' Used only in the offline branch, where it opens the cache key for reading.
        Dim objReg As RegistryKey

        If booInternet = True Then
            ' The status text is set and then DoEvents runs, so the label repaints before the
            ' download blocks the UI thread.
            objStatus.Text = "Looking up exchange rate"
            Application.DoEvents()
            ' The group stays disabled while the lookup runs. It is re-enabled on both the "Rate
            ' not found" exit and the success path, so any new exit from this branch must
            ' re-enable it too.
            grpConvert.Enabled = False
            ' Amount=1 asks for the rate of one unit. The typed amount never goes into the
            ' request, because it is multiplied in locally at the Format line, so one lookup
            ' serves any amount.
            strDynamic = Download("http://www.xe.com/ucc/convert.cgi?Amount=1&From=" & strFrom & "&To=" & strTo)
            ' Drops everything before the first "1 " followed by the source code, so the page must
            ' contain that marker before the rate. Without it (no rate on the page, or "False" from
            ' a failed download) the result is cleared and the group given back.
            If InStr(strDynamic, "1 " & strFrom) = 0 Then
                objResult.Text = ""
                objStatus.Text = "Rate not found"
                grpConvert.Enabled = True
                Exit Sub
            End If
            ' Cuts the page so it starts at the marker, which makes the fixed offsets on the next
            ' line count from the "1" of "1 EUR" or similar.
            strDynamic = Mid(strDynamic, InStr(strDynamic, "1 " & strFrom))
            ' Takes 8 characters from the 9th, which skips the 5-character marker and 3 more. If
            ' the text were "1 EUR = 1.234567 USD", this would give "1.234567". A rate written
            ' with more than 8 characters is cut off, and a shorter one carries trailing text that
            ' Val then ignores.
            strDynamic = Mid(strDynamic, 9, 8)
            ' Val stops at the first character it can't parse and always treats "." as the decimal
            ' point, whatever the culture. Format then groups thousands and rounds to two places
            ' in the current culture. For example, Val("1.234567") × 250 = 308.64175, shown as
            ' "308.64". Val of a non-numeric amount is 0, which shows "0.00".
            objResult.Text = Format(Val(strDynamic) * Val(objAmount.Text), "###,###,##0.00")
            ' Reached only after a rate was found. The group is given back and the status reset
            ' for the next lookup.
            grpConvert.Enabled = True
            objStatus.Text = "Ready"
        Else
            ' Offline path. Opening Software writable and creating the subkey guarantees that the
            ' key opened below exists, even if no refresh has ever run.
            objReg = Registry.CurrentUser.OpenSubKey("Software", True)
            ' CreateSubKey makes the key on first use and leaves an existing key alone. Its return
            ' value is closed unused, so the key is reopened writable below.
            objReg.CreateSubKey("CurrencyConverter").Close()
            objReg.Close()
            ' Opened writable for consistency with the other openings, though this branch only
            ' reads from it.
            objReg = Registry.CurrentUser.OpenSubKey("Software\CurrencyConverter", True)
            ' Cached values are units of a currency per 1 USD, so dividing the amount by the
            ' source rate gives its USD worth. Str and Val both use "." as the decimal point, so
            ' this text round trip keeps the number whatever the culture.
            strDynamic = Str(Val(objAmount.Text) / Val(objReg.GetValue(strFrom)))
            ' Multiplying the USD worth by the target's rate gives the target amount. Both steps
            ' rely on every cached value sharing the same USD base.
            strDynamic = Str(Val(strDynamic) * Val(objReg.GetValue(strTo)))
            ' Closed before formatting, since both rates have already been read.
            objReg.Close()
            ' Worked example: amount 100, cached EUR 0.8 and GBP 0.7. 100 / 0.8 = 125 USD, and 125
            ' × 0.7 = 87.5, shown as "87.50".
            objResult.Text = Format(Val(strDynamic), "###,###,##0.00")
        End If

    End Sub

    ''' <summary>
    ''' A double-click on the tray icon toggles the window: it shows the window if it is hidden and
    ''' hides it if it is visible.
    ''' </summary>
    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick

        ' The window is hidden either by the Resize handler after a minimize or by the Else branch
        ' below. Only the first case leaves WindowState at Minimized.
        If Me.Visible = False Then
            ' The form was hidden while minimized, so its state is restored before it is shown: shown
            ' minimized, Resize would hide it again. Under Mono the window manager confirms the
            ' restored state a moment later.
            Me.WindowState = FormWindowState.Normal
            ' The loop has no time limit: it keeps pumping messages until the form no longer
            ' reports Minimized.
            Do While Me.WindowState = FormWindowState.Minimized
                Application.DoEvents()
            Loop
            ' Set only after the state has left Minimized, so Resize sees Normal and does not hide
            ' the form again.
            Me.Visible = True
        Else
            ' Hides the window straight to the tray without minimizing it. WindowState stays
            ' Normal, so the next restore finds nothing to wait for.
            Me.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Minimizing raises Resize. Hiding the form then leaves only the tray icon, whose double-click
    ''' handler above brings the window back.
    ''' </summary>
    Private Sub frmCurrencyConverter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Only the minimized state hides the form. Other resizes pass through untouched.
        If Me.WindowState = FormWindowState.Minimized Then Me.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the About form modally.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click

        Dim objfrmAbout As New frmAbout
        ' ShowDialog blocks this handler until the About form closes.
        objfrmAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' Donate menu handler.
    ''' </summary>
    Private Sub mnuDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDonate.Click

        ' Process.Start with an address relies on the shell to open it in the default web handler.
        ' Any failure to launch surfaces as an exception from this handler.
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")

    End Sub

    ''' <summary>
    ''' Opens the Settings form modally, then refreshes the disclaimer afterwards.
    ''' </summary>
    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click

        Dim objfrmSettings As New frmSettings
        ' Disclaimer runs only after the dialog closes, so it reads whatever booInternet and the
        ' stored LastUpdate hold by then.
        objfrmSettings.ShowDialog()

        'Reset disclaimer in case the selection for online / offline has changed
        Disclaimer()

    End Sub

    ''' <summary>
    ''' Refreshes the offline cache by downloading, one by one on the UI thread, the rate from USD
    ''' to every code in lstCurr and storing each one as text under the code's name. DoEvents
    ''' between downloads keeps the window painting and moves the progress bar. The conversion group
    ''' is locked for the whole run.
    ''' </summary>
    Private Sub mnuCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCache.Click

        Dim objReg As RegistryKey
        ' Every cached value is quoted against this base. A stored EUR value of 0.8 means 0.8 EUR
        ' per USD, and USD itself gets the USD-to-USD rate. butConvert's offline math relies on
        ' that shared base, so changing it would make old and new values disagree.
        Dim strBase As String = "USD" 'This will be a standard set of exchange rates
        Dim strDynamic As String
        ' Becomes True once any rate is stored, and gates the LastUpdate write after the loop.
        Dim booRefreshed As Boolean = False

        objStatus.Text = "Updating exchange rates"
        ' The maximum equals the number of codes, and the loop adds 1 per code whether or not a
        ' rate was found. Value therefore reaches the maximum exactly at the end and never exceeds
        ' it.
        objProgress.Maximum = lstCurr.Count
        objProgress.Value = 0
        Application.DoEvents()

        ' Stops conversions from running against a half-written cache while DoEvents keeps
        ' handling clicks during the loop.
        grpConvert.Enabled = False

        ' The same create-if-missing step as the offline path in butConvert. It ensures the
        ' writable open below returns a key on a first run.
        objReg = Registry.CurrentUser.OpenSubKey("Software", True)
        objReg.CreateSubKey("CurrencyConverter").Close()
        objReg.Close()

        ' Held open for the whole loop and the LastUpdate write, then closed once afterwards.
        objReg = Registry.CurrentUser.OpenSubKey("Software\CurrencyConverter", True)

        For Each strCurr As String In lstCurr
            ' Each request asks for one USD in the current code, so the stored figure is units of
            ' that code per USD.
            strDynamic = Download("http://www.xe.com/ucc/convert.cgi?Amount=1&From=" & strBase & "&To=" & strCurr)
            ' A page without the "1 USD" marker (no rate for this code, or "False" from a failed
            ' download) is passed over, and the code keeps the rate it had.
            If InStr(strDynamic, "1 " & strBase) > 0 Then
                strDynamic = Mid(strDynamic, InStr(strDynamic, "1 " & strBase))
                ' The same 9th-character, 8-character slice as the online branch of butConvert, so
                ' both rely on the same page layout and must change together.
                strDynamic = Mid(strDynamic, 9, 8)
                ' Stores the raw 8-character slice as a string value, replacing any earlier rate
                ' for this code. Parsing waits until Val runs in butConvert, so any trailing text
                ' is stored along with the rate.
                objReg.SetValue(strCurr, strDynamic, RegistryValueKind.String)
                ' Set per stored rate, so one success anywhere in the loop is enough to stamp a
                ' new LastUpdate.
                booRefreshed = True
            End If

            'Increment  progress bar
            objProgress.Value += 1
            ' Lets the progress bar repaint and the window respond before the next blocking
            ' download.
            Application.DoEvents()
        Next

        ' The time is written as text in the current culture's format, and Disclaimer shows it
        ' exactly as stored. A refresh that got no rate at all leaves the old time in place.
        If booRefreshed Then objReg.SetValue("LastUpdate", DateTime.Now().ToString(), RegistryValueKind.String)
        ' Closes the key only after the LastUpdate write, which uses the same handle.
        objReg.Close()

        ' Returns the group and clears the bar once every code has been tried, whether or not any
        ' rate was stored.
        grpConvert.Enabled = True
        objProgress.Value = 0
        objStatus.Text = "Ready"

    End Sub

    ''' <summary>
    ''' Sets the disclaimer label from booInternet and the stored LastUpdate. Load calls it after
    ''' reading the registry, and the Settings handler calls it again after its dialog closes, so
    ''' the label tracks the current mode.
    ''' </summary>
    Private Sub Disclaimer()

        Dim objReg As RegistryKey
        ' Immediately replaced by the registry read below. A missing LastUpdate comes back as
        ' Nothing instead.
        Dim strDate As String = ""

        'Get last update date from the registry
        objReg = Registry.CurrentUser.OpenSubKey("Software", True)
        ' Creates the key if it is missing, so the open two lines below never returns Nothing,
        ' even before any refresh or setting has been saved.
        objReg.CreateSubKey("CurrencyConverter").Close()
        objReg.Close()

        ' Opened writable although only LastUpdate is read.
        objReg = Registry.CurrentUser.OpenSubKey("Software\CurrencyConverter", True)
        ' Holds the text written by mnuCache in the culture format that was current at that time.
        ' With no refresh yet, it is Nothing.
        strDate = objReg.GetValue("LastUpdate")
        objReg.Close()

        ' Online mode shows a fixed notice in black. Offline mode shows the cache age in red.
        If booInternet = True Then
            ' The online text carries no date, since each conversion fetches its rate fresh.
            lblDisclaimer.Text = "Values are based on the current mid market rate. Please check with your broker or bank for up to the second exchange rates."
            lblDisclaimer.ForeColor = Color.Black
        Else
            ' Concatenating Nothing adds no characters, so before the first successful refresh the
            ' label ends right after the colon.
            lblDisclaimer.Text = "You are currently working with cached values which were last updated on: " & strDate
            ' The red text marks the figures as cached, which sets it apart from the black online
            ' notice.
            lblDisclaimer.ForeColor = Color.Red
        End If

    End Sub

End Class
