''' <summary>
''' Holds default settings as public fields of a module, so any code in the project can read or
''' overwrite them without qualifying the name, and every reader sees the same current value. On/off
''' options are Strings holding "0" or "1". Many amounts, odds and counts are also Strings, so
''' callers must parse them before doing arithmetic. Numeric choices mostly come as INDEX, START and
''' END triples of Integers, where START and END bound a range and INDEX holds the default. The
''' module contains no logic and checks nothing, so the code that assigns an INDEX is responsible
''' for keeping it consistent with its range.
''' </summary>
Module Auto

    ''' <summary>
    ''' This is a String flag, so tests against it must compare text such as "1" rather than a
    ''' Boolean or a number.
    ''' </summary>
    Public REG_INI_AUTOMODE As String = "1"

    ''' <summary>
    ''' The ODDS and TOHYO triples have identical defaults, index 1 in the range 1 to 10, but they
    ''' are separate fields, so changing one group leaves the other untouched.
    ''' </summary>
    Public REG_INI_AUTO_ODDS_TIME_INDEX As Integer = 1
    Public REG_INI_AUTO_ODDS_TIME_START As Integer = 1
    Public REG_INI_AUTO_ODDS_TIME_END As Integer = 10

    Public REG_INI_AUTO_TOHYO_TIME_INDEX As Integer = 1
    Public REG_INI_AUTO_TOHYO_TIME_START As Integer = 1
    Public REG_INI_AUTO_TOHYO_TIME_END As Integer = 10

    ''' <summary>
    ''' KEKKA's range starts at 5 instead of 1 (5 to 15), and its default of 5 sits on that lower
    ''' bound.
    ''' </summary>
    Public REG_INI_AUTO_KEKKA_TIME_INDEX As Integer = 5
    Public REG_INI_AUTO_KEKKA_TIME_START As Integer = 5
    Public REG_INI_AUTO_KEKKA_TIME_END As Integer = 15

    ''' <summary>
    ''' KEIRO defaults to off and MARKLOGIC to on, both as text flags.
    ''' </summary>
    Public REG_INI_KEIRO As String = "0"
    Public REG_INI_MARKLOGIC As String = "1"
    ''' <summary>
    ''' CHOSEI_PER's range starts at 0, and its default of 10 lies inside 0 to 30.
    ''' </summary>
    Public REG_INI_AUTO_CHOSEI_PER_INDEX As Integer = 10
    Public REG_INI_AUTO_CHOSEI_PER_START As Integer = 0
    Public REG_INI_AUTO_CHOSEI_PER_END As Integer = 30

    Public REG_INI_AUTO_SHIKIN_HAIBUN As String = "1"
    ''' <summary>
    ''' The AVEKIN default is 9, inside the range 1 to 100.
    ''' </summary>
    Public REG_INI_AVEKIN_INDEX As Integer = 9
    Public REG_INI_AVEKIN_START As Integer = 1
    Public REG_INI_AVEKIN_END As Integer = 100
    ''' <summary>
    ''' BAIRITSU_FACT_AVE, SONKIN_FACT and BAIRITSU_FACT all default to 100 inside 0 to 300, which
    ''' places each default at one third of its range.
    ''' </summary>
    Public REG_INI_BAIRITSU_FACT_AVE_INDEX As Integer = 100
    Public REG_INI_BAIRITSU_FACT_AVE_START As Integer = 0
    Public REG_INI_BAIRITSU_FACT_AVE_END As Integer = 300
    ''' <summary>
    ''' RIEKI and SHOKAI_SOGAKU are whole-number amounts stored as the text "10000", so they must be
    ''' converted before any calculation.
    ''' </summary>
    Public REG_INI_AUTO_RIEKI As String = "10000"
    Public REG_INI_SONKIN_FACT_INDEX As Integer = 100
    Public REG_INI_SONKIN_FACT_START As Integer = 0
    Public REG_INI_SONKIN_FACT_END As Integer = 300
    Public REG_INI_SHOKAI_SOGAKU As String = "10000"
    Public REG_INI_BAIRITSU_FACT_INDEX As Integer = 100
    Public REG_INI_BAIRITSU_FACT_START As Integer = 0
    Public REG_INI_BAIRITSU_FACT_END As Integer = 300

    ''' <summary>
    ''' AVEKIN1 to AVEKIN25 hold a sequence that never decreases: 0, 0, 1, 2, 5, 7, 12, 20, 33, 54,
    ''' 88, then 99 from AVEKIN12 through AVEKIN25. None of them has START or END fields of its own.
    ''' </summary>
    Public REG_INI_AVEKIN1_INDEX As Integer = 0
    Public REG_INI_AVEKIN2_INDEX As Integer = 0
    Public REG_INI_AVEKIN3_INDEX As Integer = 1
    Public REG_INI_AVEKIN4_INDEX As Integer = 2
    Public REG_INI_AVEKIN5_INDEX As Integer = 5
    Public REG_INI_AVEKIN6_INDEX As Integer = 7
    Public REG_INI_AVEKIN7_INDEX As Integer = 12
    Public REG_INI_AVEKIN8_INDEX As Integer = 20
    Public REG_INI_AVEKIN9_INDEX As Integer = 33
    Public REG_INI_AVEKIN10_INDEX As Integer = 54
    Public REG_INI_AVEKIN11_INDEX As Integer = 88
    Public REG_INI_AVEKIN12_INDEX As Integer = 99
    Public REG_INI_AVEKIN13_INDEX As Integer = 99
    Public REG_INI_AVEKIN14_INDEX As Integer = 99
    Public REG_INI_AVEKIN15_INDEX As Integer = 99
    Public REG_INI_AVEKIN16_INDEX As Integer = 99
    Public REG_INI_AVEKIN17_INDEX As Integer = 99
    Public REG_INI_AVEKIN18_INDEX As Integer = 99
    Public REG_INI_AVEKIN19_INDEX As Integer = 99
    Public REG_INI_AVEKIN20_INDEX As Integer = 99
    Public REG_INI_AVEKIN21_INDEX As Integer = 99
    Public REG_INI_AVEKIN22_INDEX As Integer = 99
    Public REG_INI_AVEKIN23_INDEX As Integer = 99
    Public REG_INI_AVEKIN24_INDEX As Integer = 99
    Public REG_INI_AVEKIN25_INDEX As Integer = 99

    ''' <summary>
    ''' SONKIN_REGION defaults to on, as the text "1".
    ''' </summary>
    Public REG_INI_AUTO_SONKIN_REGION As String = "1"

    ''' <summary>
    ''' The NINKI_KAIME block has a flag, a FUNAKEN value and FROM/TO pairs, all stored as text.
    ''' NINKI runs from 1 to 2 and ODDS from 1 to 9999.9, so reading the odds needs a conversion
    ''' that accepts decimals.
    ''' </summary>
    Public REG_INI_KAIME_NINKI_KAIME As String = "0"
    Public REG_INI_KAIME_NINKI_KAIME_FUNAKEN As String = "0"
    Public REG_INI_KAIME_NINKI_KAIME_NINKI_FROM As String = "1"
    Public REG_INI_KAIME_NINKI_KAIME_NINKI_TO As String = "2"
    Public REG_INI_KAIME_NINKI_KAIME_ODDS_FROM As String = "1"
    Public REG_INI_KAIME_NINKI_KAIME_ODDS_TO As String = "9999.9"

    ''' <summary>
    ''' ODDS_BORDER defaults to off, with FUNAKEN "5", ODDS "100" and TENSU "50", all as text.
    ''' </summary>
    Public REG_INI_KAIME_ODDS_BORDER_KAIME As String = "0"
    Public REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN As String = "5"
    Public REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS As String = "100"
    Public REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU As String = "50"

    ''' <summary>
    ''' The NAGASHI, TEIBANKOTEI and CHANGE flags below are independent text flags, and every one
    ''' defaults to "0".
    ''' </summary>
    Public REG_INI_KAIME_NAGASHI_3T_KAIME As String = "0"
    Public REG_INI_KAIME_NAGASHI_3T_TEIBAN As String = "0"

    Public REG_INI_KAIME_NAGASHI_2T_KAIME As String = "0"
    Public REG_INI_KAIME_NAGASHI_2T_TEIBAN As String = "0"

    Public REG_INI_KAIME_TEIBANKOTEI_3T_KAIME As String = "0"

    Public REG_INI_KAIME_CHANGE_2F_TO_2T As String = "0"

    Public REG_INI_KAIME_CHANGE_3F_TO_3T As String = "0"

    Public REG_INI_KAIME_CHANGE_2T_TO_3T As String = "0"

    ''' <summary>
    ''' KIRISUTE1 to KIRISUTE3 default to off. Each carries its odds as text; KIRISUTE3 carries two
    ''' values, "10" and "20".
    ''' </summary>
    Public REG_INI_KIRISUTE1 As String = "0"
    Public REG_INI_KIRISUTE1_ODDS As String = "10"

    Public REG_INI_KIRISUTE2 As String = "0"
    Public REG_INI_KIRISUTE2_ODDS As String = "10"

    Public REG_INI_KIRISUTE3 As String = "0"
    Public REG_INI_KIRISUTE3_ODDS_F As String = "10"
    Public REG_INI_KIRISUTE3_ODDS_T As String = "20"

    ''' <summary>
    ''' KIRISUTE4 and KIRISUTE5 are the only KIRISUTE flags that default to on.
    ''' </summary>
    Public REG_INI_KIRISUTE4 As String = "1"
    ''' <summary>
    ''' The TENSU default is 49, inside the range 1 to 100.
    ''' </summary>
    Public REG_INI_KIRISUTE4_TENSU_INDEX As Integer = 49
    Public REG_INI_KIRISUTE4_TENSU_START As Integer = 1
    Public REG_INI_KIRISUTE4_TENSU_END As Integer = 100
    ''' <summary>
    ''' JYUN_INDEX fields have no START or END companion, so this module does not bound their
    ''' values.
    ''' </summary>
    Public REG_INI_KIRISUTE4_JYUN_INDEX As Integer = 1

    Public REG_INI_KIRISUTE5 As String = "1"
    ''' <summary>
    ''' The KAISHURITSU range is 100 to 500, with the default on its lower bound. MIOKURI_E2 repeats
    ''' this same triple.
    ''' </summary>
    Public REG_INI_KIRISUTE5_KAISHURITSU_INDEX As Integer = 100
    Public REG_INI_KIRISUTE5_KAISHURITSU_START As Integer = 100
    Public REG_INI_KIRISUTE5_KAISHURITSU_END As Integer = 500
    Public REG_INI_KIRISUTE5_JYUN_INDEX As Integer = 1

    ''' <summary>
    ''' MIOKURI_A1 to A4 have identical defaults. Within each group the KAKESHIKI and NINKI indexes
    ''' and the odds are Strings, while NINKI_START and NINKI_END are Integers. The NINKI index must
    ''' therefore be converted before it is compared with its range.
    ''' </summary>
    Public REG_INI_MIOKURI_A1_CHK As String = "0"
    Public REG_INI_MIOKURI_A1_KAKESHIKI_INDEX As String = "6"
    Public REG_INI_MIOKURI_A1_NINKI_START As Integer = 1
    Public REG_INI_MIOKURI_A1_NINKI_END As Integer = 20
    Public REG_INI_MIOKURI_A1_NINKI_INDEX As String = "0"
    Public REG_INI_MIOKURI_A1_ODDS As String = "10.0"
    Public REG_INI_MIOKURI_A1_KAKESHIKI_JYOKEN As String = "0"

    Public REG_INI_MIOKURI_A2_CHK As String = "0"
    Public REG_INI_MIOKURI_A2_KAKESHIKI_INDEX As String = "6"
    Public REG_INI_MIOKURI_A2_NINKI_START As Integer = 1
    Public REG_INI_MIOKURI_A2_NINKI_END As Integer = 20
    Public REG_INI_MIOKURI_A2_NINKI_INDEX As String = "0"
    Public REG_INI_MIOKURI_A2_ODDS As String = "10.0"
    Public REG_INI_MIOKURI_A2_KAKESHIKI_JYOKEN As String = "0"

    Public REG_INI_MIOKURI_A3_CHK As String = "0"
    Public REG_INI_MIOKURI_A3_KAKESHIKI_INDEX As String = "6"
    Public REG_INI_MIOKURI_A3_NINKI_START As Integer = 1
    Public REG_INI_MIOKURI_A3_NINKI_END As Integer = 20
    Public REG_INI_MIOKURI_A3_NINKI_INDEX As String = "0"
    Public REG_INI_MIOKURI_A3_ODDS As String = "10.0"
    Public REG_INI_MIOKURI_A3_KAKESHIKI_JYOKEN As String = "0"

    Public REG_INI_MIOKURI_A4_CHK As String = "0"
    Public REG_INI_MIOKURI_A4_KAKESHIKI_INDEX As String = "6"
    Public REG_INI_MIOKURI_A4_NINKI_START As Integer = 1
    Public REG_INI_MIOKURI_A4_NINKI_END As Integer = 20
    Public REG_INI_MIOKURI_A4_NINKI_INDEX As String = "0"
    Public REG_INI_MIOKURI_A4_ODDS As String = "10.0"
    Public REG_INI_MIOKURI_A4_KAKESHIKI_JYOKEN As String = "0"

    ''' <summary>
    ''' One NINKI range, 1 to 6, is shared by the six B slots below. Each slot has only a flag and
    ''' an Integer index, which defaults to 0.
    ''' </summary>
    Public REG_INI_MIOKURI_B_NINKI_START As Integer = 1
    Public REG_INI_MIOKURI_B_NINKI_END As Integer = 6

    Public REG_INI_MIOKURI_B1_CHK As String = "0"
    Public REG_INI_MIOKURI_B1_NINKI_INDEX As Integer = 0

    Public REG_INI_MIOKURI_B2_CHK As String = "0"
    Public REG_INI_MIOKURI_B2_NINKI_INDEX As Integer = 0

    Public REG_INI_MIOKURI_B3_CHK As String = "0"
    Public REG_INI_MIOKURI_B3_NINKI_INDEX As Integer = 0

    Public REG_INI_MIOKURI_B4_CHK As String = "0"
    Public REG_INI_MIOKURI_B4_NINKI_INDEX As Integer = 0

    Public REG_INI_MIOKURI_B5_CHK As String = "0"
    Public REG_INI_MIOKURI_B5_NINKI_INDEX As Integer = 0

    Public REG_INI_MIOKURI_B6_CHK As String = "0"
    Public REG_INI_MIOKURI_B6_NINKI_INDEX As Integer = 0

    ''' <summary>
    ''' The C and D groups repeat the B layout using COURSE instead of NINKI: one shared range of 1
    ''' to 6 and six slots, each a flag plus an index.
    ''' </summary>
    Public REG_INI_MIOKURI_C_COURSE_START As Integer = 1
    Public REG_INI_MIOKURI_C_COURSE_END As Integer = 6

    Public REG_INI_MIOKURI_C1_CHK As String = "0"
    Public REG_INI_MIOKURI_C1_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_C2_CHK As String = "0"
    Public REG_INI_MIOKURI_C2_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_C3_CHK As String = "0"
    Public REG_INI_MIOKURI_C3_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_C4_CHK As String = "0"
    Public REG_INI_MIOKURI_C4_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_C5_CHK As String = "0"
    Public REG_INI_MIOKURI_C5_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_C6_CHK As String = "0"
    Public REG_INI_MIOKURI_C6_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D_COURSE_START As Integer = 1
    Public REG_INI_MIOKURI_D_COURSE_END As Integer = 6

    Public REG_INI_MIOKURI_D1_CHK As String = "0"
    Public REG_INI_MIOKURI_D1_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D2_CHK As String = "0"
    Public REG_INI_MIOKURI_D2_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D3_CHK As String = "0"
    Public REG_INI_MIOKURI_D3_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D4_CHK As String = "0"
    Public REG_INI_MIOKURI_D4_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D5_CHK As String = "0"
    Public REG_INI_MIOKURI_D5_COURSE_INDEX As Integer = 0

    Public REG_INI_MIOKURI_D6_CHK As String = "0"
    Public REG_INI_MIOKURI_D6_COURSE_INDEX As Integer = 0

    ''' <summary>
    ''' E1's range starts at 0 (0 to 20), and its default is 0.
    ''' </summary>
    Public REG_INI_MIOKURI_E1_CHK As String = "0"
    Public REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_INDEX As Integer = 0
    Public REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_START As Integer = 0
    Public REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_END As Integer = 20

    Public REG_INI_MIOKURI_E2_CHK As String = "0"
    Public REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_INDEX As Integer = 100
    Public REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_START As Integer = 100
    Public REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_END As Integer = 500

    ''' <summary>
    ''' F1 and F2 both default to off, with the same text amount "20000".
    ''' </summary>
    Public REG_INI_MIOKURI_F1_CHK As String = "0"
    Public REG_INI_MIOKURI_F1_KINGAKU As String = "20000"

    Public REG_INI_MIOKURI_F2_CHK As String = "0"
    Public REG_INI_MIOKURI_F2_KINGAKU As String = "20000"

    ''' <summary>
    ''' Each UCHIDOME group has three flags: _1 goes with a KINGAKU amount, _2 with a KAISU triple
    ''' and _3 with a RENZOKUKAISU triple, and all the counts range from 1 to 12. In this group only
    ''' _1 defaults to on, with the amount "1000".
    ''' </summary>
    Public REG_INI_LINE_UCHIDOME1_1 As String = "1"
    Public REG_INI_LINE_UCHIDOME1_KINGAKU As String = "1000"
    Public REG_INI_LINE_UCHIDOME1_2 As String = "0"
    ''' <summary>
    ''' The default of 0 is below START 1. Whether an INDEX is a value or a zero-based position is
    ''' settled by the code that reads it.
    ''' </summary>
    Public REG_INI_LINE_UCHIDOME1_KAISU_INDEX As Integer = 0
    Public REG_INI_LINE_UCHIDOME1_KAISU_START As Integer = 1
    Public REG_INI_LINE_UCHIDOME1_KAISU_END As Integer = 12
    Public REG_INI_LINE_UCHIDOME1_3 As String = "0"
    Public REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_INDEX As Integer = 1
    Public REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_START As Integer = 1
    Public REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_END As Integer = 12

    ''' <summary>
    ''' UCHIDOME2 differs from UCHIDOME1 only in its defaults: all flags are off, the amount is
    ''' "10000", and both count indexes are 3.
    ''' </summary>
    Public REG_INI_LINE_UCHIDOME2_1 As String = "0"
    Public REG_INI_LINE_UCHIDOME2_KINGAKU As String = "10000"
    Public REG_INI_LINE_UCHIDOME2_2 As String = "0"
    Public REG_INI_LINE_UCHIDOME2_KAISU_INDEX As Integer = 3
    Public REG_INI_LINE_UCHIDOME2_KAISU_START As Integer = 1
    Public REG_INI_LINE_UCHIDOME2_KAISU_END As Integer = 12
    Public REG_INI_LINE_UCHIDOME2_3 As String = "0"
    Public REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_INDEX As Integer = 3
    Public REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_START As Integer = 1
    Public REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_END As Integer = 12

    ''' <summary>
    ''' The COMMON_UCHIDOME groups mirror LINE_UCHIDOME1 and 2 field for field. The only default
    ''' that differs is in COMMON_UCHIDOME1, whose _1 flag is off and whose amount is "10000" rather
    ''' than "1000".
    ''' </summary>
    Public REG_INI_COMMON_UCHIDOME1_1 As String = "0"
    Public REG_INI_COMMON_UCHIDOME1_KINGAKU As String = "10000"
    Public REG_INI_COMMON_UCHIDOME1_2 As String = "0"
    Public REG_INI_COMMON_UCHIDOME1_KAISU_INDEX As Integer = 0
    Public REG_INI_COMMON_UCHIDOME1_KAISU_START As Integer = 1
    Public REG_INI_COMMON_UCHIDOME1_KAISU_END As Integer = 12
    Public REG_INI_COMMON_UCHIDOME1_3 As String = "0"
    Public REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_INDEX As Integer = 1
    Public REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_START As Integer = 1
    Public REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_END As Integer = 12

    Public REG_INI_COMMON_UCHIDOME2_1 As String = "0"
    Public REG_INI_COMMON_UCHIDOME2_KINGAKU As String = "10000"
    Public REG_INI_COMMON_UCHIDOME2_2 As String = "0"
    Public REG_INI_COMMON_UCHIDOME2_KAISU_INDEX As Integer = 3
    Public REG_INI_COMMON_UCHIDOME2_KAISU_START As Integer = 1
    Public REG_INI_COMMON_UCHIDOME2_KAISU_END As Integer = 12
    Public REG_INI_COMMON_UCHIDOME2_3 As String = "0"
    Public REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_INDEX As Integer = 3
    Public REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_START As Integer = 1
    Public REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_END As Integer = 12

    ''' <summary>
    ''' SMTP_MAIL defaults to off while all six TIMING flags below default to on; this module does
    ''' not link them to each other.
    ''' </summary>
    Public REG_INI_SMTP_MAIL As String = "0"

    Public REG_INI_SMTP_MAIL_TIMING1_1 As String = "1"
    Public REG_INI_SMTP_MAIL_TIMING1_2 As String = "1"
    Public REG_INI_SMTP_MAIL_TIMING1_3 As String = "1"

    Public REG_INI_SMTP_MAIL_TIMING3_1 As String = "1"
    Public REG_INI_SMTP_MAIL_TIMING3_2 As String = "1"
    Public REG_INI_SMTP_MAIL_TIMING3_3 As String = "1"

    ''' <summary>
    ''' The addresses, server, account and password start empty, so code that reads them must handle
    ''' the empty case.
    ''' </summary>
    Public REG_INI_SMTP_MAIL_ADDRESS_TO As String = ""
    Public REG_INI_SMTP_MAIL_ADDRESS_FROM As String = ""
    Public REG_INI_SMTP_MAIL_SERVER As String = ""
    Public REG_INI_SMTP_MAIL_SERVER_ACCOUNT As String = ""
    Public REG_INI_SMTP_MAIL_SERVER_PASSWORD As String = ""
    ''' <summary>
    ''' The port is stored as text; 25 is the standard SMTP port number. Convert it before passing
    ''' it to any numeric port setting.
    ''' </summary>
    Public REG_INI_SMTP_MAIL_PORT_NO As String = "25"

End Module
