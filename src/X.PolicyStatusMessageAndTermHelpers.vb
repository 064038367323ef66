' Fills a policy status template with values held in shared X fields, and provides helpers that
' split addresses, work out the premium paying term, build a maturity date and reorder dates.
' PolicyStatusMessage reads its template from NG.statusNew.Text and may append NG.revival.Text
' when a late fee is found. It replaces each {placeholder} with shared fields or with figures from
' NetPrem, Common.PremiumWithTax, NEWLATEFEE and AddDate, and writes back to the shared xPremium
' and xFUP, so the order of calls matters. gPPT consults the checkIftermEqualppt table before its
' own per-plan rules. RevInt turns dd/mm/yyyy text into yyyymmdd digits so dates can be compared
' as numbers.
Imports System.Data.SQLite
Imports System.Threading.Thread
Imports System.Net.Mail
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class X



    ''' <summary>
    ''' Splits one address line into the shared fields xCusAdd1, xCusAdd2, xCusAdd3 and xCusPIN.
    ''' Nothing is returned, so callers read those fields afterwards. A Nothing address throws from
    ''' the Length check, which sits outside the Try.
    ''' </summary>
    Public Shared Sub GetAddress(ByVal FullAddress As String)

        ' All four fields are cleared first so values from an earlier call never survive, for
        ' example a PIN when the new address has none.
        xCusAdd1 = ""
        xCusAdd2 = ""
        xCusAdd3 = ""
        xCusPIN = ""

        ' Only an address longer than six characters is checked for a PIN. Its last six characters
        ' count as the PIN when IsNumeric accepts them, so for "a,b,c123456" the PIN becomes
        ' "123456".
        If FullAddress.Length > 6 Then
            Dim pin As String = FullAddress.Substring(FullAddress.Length - 6)
            If IsNumeric(pin) Then
                xCusPIN = pin
                ' Replace removes every occurrence of those six characters, not just the trailing
                ' one, so the same digits elsewhere in the address are dropped too.
                FullAddress = FullAddress.Replace(pin, "")
            End If
        End If
        ' If there is no comma, or there are more than ten comma-separated parts, no branch below
        ' matches. xCusAdd1 then keeps the whole address minus the PIN, and the other two fields
        ' stay empty.
        xCusAdd1 = FullAddress


        Try

            If FullAddress.Contains(",") Then
                ' Parts keep their surrounding spaces, so "a, b, c" gives " b" and " c".
                Dim ss() As String = FullAddress.Split(",")


                ' Each branch keeps the same rule: the last part goes to xCusAdd3, the one before
                ' it goes to xCusAdd2, and everything earlier is rejoined with commas into
                ' xCusAdd1. With only two parts, xCusAdd2 stays empty. For "a,b,c,d,e" the result
                ' is "a,b,c", "d" and "e".
                If ss.Length = 2 Then
                    xCusAdd1 = ss(0)
                    xCusAdd2 = ""
                    xCusAdd3 = ss(1)
                End If

                If ss.Length = 3 Then
                    xCusAdd1 = ss(0)
                    xCusAdd2 = ss(1)
                    xCusAdd3 = ss(2)
                End If

                If ss.Length = 4 Then
                    xCusAdd1 = ss(0) + "," + ss(1)
                    xCusAdd2 = ss(2)
                    xCusAdd3 = ss(3)
                End If

                If ss.Length = 5 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2)
                    xCusAdd2 = ss(3)
                    xCusAdd3 = ss(4)
                End If

                If ss.Length = 6 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2) + "," + ss(3)
                    xCusAdd2 = ss(4)
                    xCusAdd3 = ss(5)
                End If


                If ss.Length = 7 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2) + "," + ss(3) + "," + ss(4)
                    xCusAdd2 = ss(5)
                    xCusAdd3 = ss(6)
                End If

                If ss.Length = 8 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2) + "," + ss(3) + "," + ss(4) + "," + ss(5)
                    xCusAdd2 = ss(6)
                    xCusAdd3 = ss(7)
                End If

                If ss.Length = 9 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2) + "," + ss(3) + "," + ss(4) + "," + ss(5) + "," + ss(6)
                    xCusAdd2 = ss(7)
                    xCusAdd3 = ss(8)
                End If

                If ss.Length = 10 Then
                    xCusAdd1 = ss(0) + "," + ss(1) + "," + ss(2) + "," + ss(3) + "," + ss(4) + "," + ss(5) + "," + ss(6) + "," + ss(7)
                    xCusAdd2 = ss(8)
                    xCusAdd3 = ss(9)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the filled status text. The result depends on the shared policy fields being loaded
    ''' beforehand, and the call changes xPremium and xFUP as a side effect.
    ''' </summary>
    Public Shared Function PolicyStatusMessage() As String

        Dim xpolicyStatus As String

        ' The local template is a copy of NG.statusNew.Text. The Replace calls below work on this
        ' copy, and this method never assigns the shared X.xpolicyStatus field of the same name.
        xpolicyStatus = NG.statusNew.Text

        '-----------------------------------------------------------------------------------------------

        Dim xNoOfInsIfRevival As String = ""
        Dim xRevivalProcessed As String
        Dim xLateFeeProcessed As String = ""
        Dim xLateFee As String
        Dim xValidUpto As String = ""
        Dim xLateFeeExamined As String
        Dim xNoOfInsIfNew As String = ""
        Dim xTotalPremium As String
        Dim xValidTill As String

        ' This writes back to the shared xPremium, and the same call applies NetPrem again before
        ' {Premium} is filled. Each further call to PolicyStatusMessage applies it again to the already changed
        ' value.
        xPremium = NetPrem(xPremium)

        Dim tax As String
        ' {TAX} starts as the net premium and is replaced by a tax-inclusive figure only in the
        ' branch below.
        tax = xPremium

        xLateFeeExamined = ""
        xLateFee = ""
        xNoOfInsIfRevival = ""
        xRevivalProcessed = ""
        xLateFeeProcessed = ""
        xTotalPremium = ""
        xValidUpto = ""
        xValidTill = ""

        Dim al1() As String


        ' utility.Lapsed must return at least three entries, because index 2 is read next with no
        ' Try around it.
        al1 = utility.Lapsed()

        Dim lastPaid As String
        lastPaid = al1(2)

        ' The tax-inclusive figure is computed only when the FUP holds a date and the premium text
        ' has no decimal point. A premium such as "1234.50" leaves {TAX} equal to the net premium.
        If xFUP.Contains("/") Then

            If xPremium.Contains(".") = False Then

                ' Val reads the leading numeric part of the premium, and the late fee passed here
                ' is 0. A non-numeric plan number makes Convert.ToInt32 throw out of the method,
                ' since no Try surrounds this call.
                tax = Convert.ToString(Common.PremiumWithTax(Val(xPremium), 0, Convert.ToInt32(xPlanNo), xDOC, xFUP))


            End If

        End If

        ' Revival figures are attempted only when all of these hold: the paying term is not empty,
        ' "0" or "1" (gPPT gives 1 for modes starting with "S" and 0 on failure); both the FUP and
        ' the commencement date contain "/"; and CanRevive accepts the policy. Otherwise the late
        ' fee, {NoOfIns}, total and validity placeholders are filled with empty text.
        If xPPT.Equals("") = False Then
            If xPPT.Equals("0") = False Then
                If xPPT.Equals("1") = False Then
                    If xFUP.Contains("/") Then
                        If xDOC.Contains("/") Then
                            If CanRevive(xDOC, xPPT) = True Then

                                Try
                                    Dim nolf As String = ""
                                    Dim lf As String = ""
                                    Dim tp As String = ""
                                    Dim vu As String = ""
                                    Dim v7 As Date
                                    v7 = Today
                                    ' NEWLATEFEE is evaluated against today's date. After the
                                    ' call, vu becomes {ValidUpto}, nolf becomes {NoOfIns}, lf
                                    ' becomes the late fee and tp becomes the base of the total
                                    ' premium.
                                    NEWLATEFEE(xPlanNo, "9.5", xMode, v7, xFUP, xPremium, vu, nolf, lf, tp)
                                    xLateFeeProcessed = nolf
                                    xLateFee = lf
                                    xTotalPremium = tp
                                    xValidTill = vu
                                    Dim abc As Integer
                                    ' The total and the late fee must parse as whole numbers here,
                                    ' so text such as "1500.75" throws and control goes to the
                                    ' Catch.
                                    abc = Common.PremiumWithTax(Convert.ToInt32(xTotalPremium), Convert.ToInt32(xLateFee), Convert.ToInt32(xPlanNo), xDOC, xFUP)
                                    xTotalPremium = Convert.ToString(abc)

                                Catch ex As Exception
                                    ' Resetting everything here makes {LateFee}, {NoOfIns},
                                    ' {TotalPremium} and {ValidUpto} come out empty together. The
                                    ' revival text is then not appended, because xLateFee is
                                    ' empty.
                                    xLateFeeProcessed = ""
                                    xLateFee = ""
                                    xNoOfInsIfRevival = ""
                                    xTotalPremium = ""
                                    xValidTill = ""
                                End Try

                            End If
                        End If
                    End If
                End If
            End If
        End If


        ' The revival text is appended before any placeholder is replaced, so any placeholders it
        ' contains are filled by the same Replace calls. It is added only for a late fee that is
        ' neither empty nor "0".
        Dim xNFET As String = NG.revival.Text

        If xLateFee.Equals("") = False Then
            If xLateFee.Equals("0") = False Then
                xpolicyStatus = xpolicyStatus + xNFET
            End If
        End If
        ' The five-year date stays empty if the FUP is not a ten-character date with "/", if it is
        ' one of the 00/00/0000 or 99/99/9999 markers, or if AddDate throws.
        Dim xValidtillNew As String = ""
        Try

            Dim vt As String
            vt = xFUP

            If vt.Contains("/") = True And vt.Length = 10 Then
                If vt.Equals("00/00/0000") = False Then
                    If vt.Equals("99/99/9999") = False Then
                        xValidtillNew = AddDate(vt, 5, "YEARS")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

        ' {NFET} shows "Yes" only for Monthly mode when the commencement date, reordered by RevInt
        ' into yyyymmdd digits, is strictly greater than 20190101. Any other mode gives "No".
        Dim xNoOfInsIf20 As String
        xNoOfInsIf20 = "No"
        If xMode.Equals("Monthly") Then

            Dim pch As Integer
            ' A date of the wrong length or without "/" makes RevInt return "0", which gives "No".
            ' This conversion has no Try, so any other failure here leaves the method.
            pch = Convert.ToInt32(RevInt(xDOC))

            If pch > 20190101 Then
                xNoOfInsIf20 = "Yes"
            End If

        End If

        ' This overwrites the shared xFUP. It must stay after the five-year ValidTill step, which
        ' looks for the 99/99/9999 marker. A later PolicyStatusMessage call sees "All Premium Paid" instead of
        ' a date.
        If xFUP.Equals("99/99/9999") Then
            xFUP = "All Premium Paid"
        End If


        ' Today() is turned into text using the current culture's date format, so {date} may not
        ' follow the dd/mm/yyyy layout of the other dates.
        xpolicyStatus = xpolicyStatus.Replace("{date}", Today())
        xpolicyStatus = xpolicyStatus.Replace("{Name}", xName)
        xpolicyStatus = xpolicyStatus.Replace("{PolicyNo}", xPolicyNumber)

        xpolicyStatus = xpolicyStatus.Replace("{DOCDate}", xDOC)
        ' Age and birth date are shown together, for example "45 (dd/mm/yyyy)".
        xpolicyStatus = xpolicyStatus.Replace("{Age}", xAge + " (" + xDOB + ")")
        xpolicyStatus = xpolicyStatus.Replace("{SA}", xSA)
        xpolicyStatus = xpolicyStatus.Replace("{PlanNo}", xPlanNo)
        xpolicyStatus = xpolicyStatus.Replace("{PlanName}", xPlanName)
        xpolicyStatus = xpolicyStatus.Replace("{Term}", xTerm)
        xpolicyStatus = xpolicyStatus.Replace("{PPT}", xPPT)
        xPremium = NetPrem(xPremium)
        xpolicyStatus = xpolicyStatus.Replace("{Premium}", xPremium)
        ' {TAX} uses the figure fixed near the start of the method, so the second NetPrem call
        ' just above does not affect it.
        xpolicyStatus = xpolicyStatus.Replace("{TAX}", tax)
        xpolicyStatus = xpolicyStatus.Replace("{Mode}", xMode)
        xpolicyStatus = xpolicyStatus.Replace("{FUP}", xFUP)
        xpolicyStatus = xpolicyStatus.Replace("{LAST}", xLastPaid)
        xpolicyStatus = xpolicyStatus.Replace("{Mat}", xMaturity)
        ' X.xpolicyStatus here is the shared field, not the local template that shares its name,
        ' so GetStatus receives whatever that field currently holds.
        xpolicyStatus = xpolicyStatus.Replace("{Status}", GetStatus(xStatus, X.xpolicyStatus))
        ' The five branch parts are joined with ", " whether or not they are empty, so missing
        ' parts show as ", , ".
        xpolicyStatus = xpolicyStatus.Replace("{Branch}", xBranchCode + ", " + xBranchName + ", " + xBranchAdd1 + ", " + xBranchAdd2 + ", " + xBranchAdd3)
        xpolicyStatus = xpolicyStatus.Replace("{AgentName}", xAgentCode + "-" + xAgentName)
        xpolicyStatus = xpolicyStatus.Replace("{NFET}", xNoOfInsIf20)
        ' {NoOfIns} takes the value NEWLATEFEE returned through nolf.
        xpolicyStatus = xpolicyStatus.Replace("{NoOfIns}", xLateFeeProcessed)
        xpolicyStatus = xpolicyStatus.Replace("{LateFee}", xLateFee)
        xpolicyStatus = xpolicyStatus.Replace("{TotalPremium}", xTotalPremium)
        ' {ValidUpto} carries NEWLATEFEE's validity date, while {ValidTill} carries the FUP plus
        ' five years worked out earlier.
        xpolicyStatus = xpolicyStatus.Replace("{ValidUpto}", xValidTill)
        xpolicyStatus = xpolicyStatus.Replace("{ValidTill}", xValidtillNew)


        Return xpolicyStatus

        '---------------------------------------------------------------------------------------------

    End Function

    ''' <summary>
    ''' Maps a plan code to the text "TRUE" or "FALSE", and gPPT treats "TRUE" as meaning the paying
    ''' term equals the policy term. Every If is evaluated in turn, so a later match overwrites an
    ''' earlier one. Matching is exact and case-sensitive, so "020" or " 20" fall through to the
    ''' default, and a Nothing code throws.
    ''' </summary>
    Public Shared Function checkIftermEqualppt(ByVal P As String) As String
        ' Codes not listed return this default, which sends gPPT on to its per-plan rules. Any
        ' result other than exactly "TRUE" has that same effect.
        checkIftermEqualppt = "FALSE"
        If P.Equals("830") Then checkIftermEqualppt = "FALSE"
        If P.Equals("1") Then checkIftermEqualppt = "TRUE"
        If P.Equals("2") Then checkIftermEqualppt = "TRUE"
        If P.Equals("3") Then checkIftermEqualppt = "TRUE"
        If P.Equals("5") Then checkIftermEqualppt = "TRUE"
        If P.Equals("7") Then checkIftermEqualppt = "FALSE"
        If P.Equals("8") Then checkIftermEqualppt = "FALSE"
        If P.Equals("11") Then checkIftermEqualppt = "TRUE"
        If P.Equals("14") Then checkIftermEqualppt = "TRUE"
        If P.Equals("17") Then checkIftermEqualppt = "TRUE"
        If P.Equals("18") Then checkIftermEqualppt = "TRUE"
        If P.Equals("19") Then checkIftermEqualppt = "TRUE"
        If P.Equals("20") Then checkIftermEqualppt = "TRUE"
        If P.Equals("21") Then checkIftermEqualppt = "TRUE"
        If P.Equals("22") Then checkIftermEqualppt = "TRUE"
        If P.Equals("23") Then checkIftermEqualppt = "TRUE"
        If P.Equals("24") Then checkIftermEqualppt = "TRUE"
        If P.Equals("25") Then checkIftermEqualppt = "TRUE"
        If P.Equals("26") Then checkIftermEqualppt = "TRUE"
        If P.Equals("27") Then checkIftermEqualppt = "TRUE"
        If P.Equals("28") Then checkIftermEqualppt = "TRUE"
        If P.Equals("34") Then checkIftermEqualppt = "TRUE"
        If P.Equals("39") Then checkIftermEqualppt = "TRUE"
        If P.Equals("41") Then checkIftermEqualppt = "TRUE"
        If P.Equals("43") Then checkIftermEqualppt = "TRUE"
        If P.Equals("44") Then checkIftermEqualppt = "TRUE"
        If P.Equals("45") Then checkIftermEqualppt = "TRUE"
        If P.Equals("46") Then checkIftermEqualppt = "TRUE"
        If P.Equals("47") Then checkIftermEqualppt = "TRUE"
        If P.Equals("48") Then checkIftermEqualppt = "FALSE"
        If P.Equals("50") Then checkIftermEqualppt = "TRUE"
        If P.Equals("51") Then checkIftermEqualppt = "TRUE"
        If P.Equals("52") Then checkIftermEqualppt = "TRUE"
        If P.Equals("53") Then checkIftermEqualppt = "TRUE"
        If P.Equals("58") Then checkIftermEqualppt = "TRUE"
        If P.Equals("60") Then checkIftermEqualppt = "TRUE"
        If P.Equals("61") Then checkIftermEqualppt = "TRUE"
        If P.Equals("73") Then checkIftermEqualppt = "TRUE"
        If P.Equals("74") Then checkIftermEqualppt = "TRUE"
        If P.Equals("75") Then checkIftermEqualppt = "TRUE"
        If P.Equals("76") Then checkIftermEqualppt = "TRUE"
        If P.Equals("77") Then checkIftermEqualppt = "TRUE"
        If P.Equals("78") Then checkIftermEqualppt = "TRUE"
        If P.Equals("79") Then checkIftermEqualppt = "TRUE"
        If P.Equals("80") Then checkIftermEqualppt = "TRUE"
        If P.Equals("81") Then checkIftermEqualppt = "TRUE"
        If P.Equals("84") Then checkIftermEqualppt = "TRUE"
        If P.Equals("85") Then checkIftermEqualppt = "TRUE"
        If P.Equals("86") Then checkIftermEqualppt = "TRUE"
        If P.Equals("87") Then checkIftermEqualppt = "TRUE"
        If P.Equals("88") Then checkIftermEqualppt = "TRUE"
        If P.Equals("89") Then checkIftermEqualppt = "TRUE"
        If P.Equals("90") Then checkIftermEqualppt = "TRUE"
        If P.Equals("91") Then checkIftermEqualppt = "TRUE"
        If P.Equals("92") Then checkIftermEqualppt = "TRUE"
        If P.Equals("93") Then checkIftermEqualppt = "TRUE"
        If P.Equals("94") Then checkIftermEqualppt = "TRUE"
        If P.Equals("95") Then checkIftermEqualppt = "TRUE"
        If P.Equals("96") Then checkIftermEqualppt = "TRUE"
        If P.Equals("97") Then checkIftermEqualppt = "TRUE"
        If P.Equals("101") Then checkIftermEqualppt = "TRUE"
        If P.Equals("102") Then checkIftermEqualppt = "TRUE"
        If P.Equals("103") Then checkIftermEqualppt = "TRUE"
        If P.Equals("104") Then checkIftermEqualppt = "TRUE"
        If P.Equals("105") Then checkIftermEqualppt = "TRUE"
        If P.Equals("106") Then checkIftermEqualppt = "FALSE"
        If P.Equals("107") Then checkIftermEqualppt = "FALSE"
        If P.Equals("108") Then checkIftermEqualppt = "FALSE"
        If P.Equals("109") Then checkIftermEqualppt = "TRUE"
        If P.Equals("110") Then checkIftermEqualppt = "TRUE"
        If P.Equals("111") Then checkIftermEqualppt = "TRUE"
        If P.Equals("112") Then checkIftermEqualppt = "TRUE"
        If P.Equals("113") Then checkIftermEqualppt = "TRUE"
        If P.Equals("114") Then checkIftermEqualppt = "TRUE"
        If P.Equals("115") Then checkIftermEqualppt = "TRUE"
        If P.Equals("116") Then checkIftermEqualppt = "TRUE"
        If P.Equals("117") Then checkIftermEqualppt = "TRUE"
        If P.Equals("121") Then checkIftermEqualppt = "TRUE"
        If P.Equals("122") Then checkIftermEqualppt = "TRUE"
        If P.Equals("123") Then checkIftermEqualppt = "TRUE"
        If P.Equals("124") Then checkIftermEqualppt = "TRUE"
        If P.Equals("125") Then checkIftermEqualppt = "TRUE"
        If P.Equals("126") Then checkIftermEqualppt = "TRUE"
        If P.Equals("128") Then checkIftermEqualppt = "TRUE"
        If P.Equals("129") Then checkIftermEqualppt = "TRUE"
        If P.Equals("131") Then checkIftermEqualppt = "TRUE"
        If P.Equals("132") Then checkIftermEqualppt = "TRUE"
        If P.Equals("133") Then checkIftermEqualppt = "TRUE"
        If P.Equals("135") Then checkIftermEqualppt = "TRUE"
        If P.Equals("136") Then checkIftermEqualppt = "TRUE"
        If P.Equals("137") Then checkIftermEqualppt = "TRUE"
        If P.Equals("140") Then checkIftermEqualppt = "TRUE"
        If P.Equals("141") Then checkIftermEqualppt = "TRUE"
        If P.Equals("142") Then checkIftermEqualppt = "TRUE"
        If P.Equals("143") Then checkIftermEqualppt = "TRUE"
        If P.Equals("144") Then checkIftermEqualppt = "TRUE"
        If P.Equals("145") Then checkIftermEqualppt = "TRUE"
        If P.Equals("146") Then checkIftermEqualppt = "TRUE"
        If P.Equals("147") Then checkIftermEqualppt = "TRUE"
        If P.Equals("148") Then checkIftermEqualppt = "TRUE"
        If P.Equals("149") Then checkIftermEqualppt = "TRUE"
        If P.Equals("150") Then checkIftermEqualppt = "TRUE"
        If P.Equals("151") Then checkIftermEqualppt = "FALSE"
        If P.Equals("152") Then checkIftermEqualppt = "TRUE"
        If P.Equals("153") Then checkIftermEqualppt = "TRUE"
        If P.Equals("154") Then checkIftermEqualppt = "TRUE"
        If P.Equals("181") Then checkIftermEqualppt = "TRUE"
        If P.Equals("183") Then checkIftermEqualppt = "FALSE"
        If P.Equals("184") Then checkIftermEqualppt = "FALSE"
        If P.Equals("185") Then checkIftermEqualppt = "fasle"
        If P.Equals("186") Then checkIftermEqualppt = "FALSE"
        If P.Equals("155") Then checkIftermEqualppt = "TRUE"
        If P.Equals("156") Then checkIftermEqualppt = "TRUE"
        If P.Equals("157") Then checkIftermEqualppt = "TRUE"
        If P.Equals("158") Then checkIftermEqualppt = "TRUE"
        If P.Equals("159") Then checkIftermEqualppt = "FALSE"
        If P.Equals("160") Then checkIftermEqualppt = "TRUE"
        If P.Equals("161") Then checkIftermEqualppt = "FALSE"
        If P.Equals("162") Then checkIftermEqualppt = "FALSE"
        If P.Equals("163") Then checkIftermEqualppt = "FALSE"
        If P.Equals("164") Then checkIftermEqualppt = "TRUE"
        If P.Equals("165") Then checkIftermEqualppt = "TRUE"
        If P.Equals("166") Then checkIftermEqualppt = "TRUE"
        If P.Equals("167") Then checkIftermEqualppt = "FALSE"
        If P.Equals("168") Then checkIftermEqualppt = "FALSE"
        If P.Equals("169") Then checkIftermEqualppt = "TRUE"
        If P.Equals("170") Then checkIftermEqualppt = "FALSE"
        If P.Equals("171") Then checkIftermEqualppt = "TRUE"
        If P.Equals("172") Then checkIftermEqualppt = "TRUE"
        If P.Equals("173") Then checkIftermEqualppt = "TRUE"
        If P.Equals("174") Then checkIftermEqualppt = "TRUE"
        If P.Equals("175") Then checkIftermEqualppt = "FALSE"
        If P.Equals("176") Then checkIftermEqualppt = "FALSE"
        If P.Equals("177") Then checkIftermEqualppt = "TRUE"
        If P.Equals("178") Then checkIftermEqualppt = "FALSE"
        If P.Equals("179") Then checkIftermEqualppt = "TRUE"
        If P.Equals("180") Then checkIftermEqualppt = "TRUE"
        If P.Equals("188") Then checkIftermEqualppt = "FALSE"
        If P.Equals("189") Then checkIftermEqualppt = "FALSE"
        If P.Equals("190") Then checkIftermEqualppt = "TRUE"
        If P.Equals("191") Then checkIftermEqualppt = "TRUE"
        If P.Equals("192") Then checkIftermEqualppt = "TRUE"
        If P.Equals("193") Then checkIftermEqualppt = "TRUE"
        If P.Equals("194") Then checkIftermEqualppt = "TRUE"
        If P.Equals("195") Then checkIftermEqualppt = "FALSE"
        If P.Equals("196") Then checkIftermEqualppt = "FALSE"
        If P.Equals("197") Then checkIftermEqualppt = "TRUE"
        If P.Equals("199") Then checkIftermEqualppt = "FALSE"
        If P.Equals("801") Then checkIftermEqualppt = "FALSE"
        If P.Equals("901") Then checkIftermEqualppt = "TRUE"
        If P.Equals("902") Then checkIftermEqualppt = "TRUE"
        If P.Equals("803") Then checkIftermEqualppt = "TRUE"
        If P.Equals("802") Then checkIftermEqualppt = "TRUE"
        If P.Equals("805") Then checkIftermEqualppt = "TRUE"
        If P.Equals("806") Then checkIftermEqualppt = "TRUE"
        If P.Equals("804") Then checkIftermEqualppt = "FALSE"
        If P.Equals("903") Then checkIftermEqualppt = "TRUE"
        If P.Equals("807") Then checkIftermEqualppt = "TRUE"
        If P.Equals("808") Then checkIftermEqualppt = "FALSE"
        If P.Equals("809") Then checkIftermEqualppt = "FALSE"
        If P.Equals("812") Then checkIftermEqualppt = "TRUE"
        If P.Equals("811") Then checkIftermEqualppt = "TRUE"
        If P.Equals("813") Then checkIftermEqualppt = "FALSE"
        If P.Equals("904") Then checkIftermEqualppt = "TRUE"
        If P.Equals("817") Then checkIftermEqualppt = "FALSE"
        If P.Equals("814") Then checkIftermEqualppt = "TRUE"
        If P.Equals("820") Then checkIftermEqualppt = "FALSE"
        If P.Equals("821") Then checkIftermEqualppt = "FALSE"
        If P.Equals("816") Then checkIftermEqualppt = "FALSE"
        If P.Equals("815") Then checkIftermEqualppt = "TRUE"
        If P.Equals("818") Then checkIftermEqualppt = "TRUE"
        If P.Equals("822") Then checkIftermEqualppt = "TRUE"
        If P.Equals("823") Then checkIftermEqualppt = "TRUE"
        If P.Equals("827") Then checkIftermEqualppt = "TRUE"
        If P.Equals("828") Then checkIftermEqualppt = "FALSE"
        If P.Equals("826") Then checkIftermEqualppt = "FALSE"
        If P.Equals("831") Then checkIftermEqualppt = "FALSE"
        If P.Equals("832") Then checkIftermEqualppt = "TRUE"
        If P.Equals("833") Then checkIftermEqualppt = "FALSE"
        If P.Equals("834") Then checkIftermEqualppt = "FALSE"
        If P.Equals("187") Then checkIftermEqualppt = "FALSE"
        If P.Equals("838") Then checkIftermEqualppt = "TRUE"
        If P.Equals("837") Then checkIftermEqualppt = "TRUE"
        If P.Equals("836") Then checkIftermEqualppt = "FALSE"
        If P.Equals("936") Then checkIftermEqualppt = "FALSE"
        If P.Equals("835") Then checkIftermEqualppt = "TRUE"
        If P.Equals("841") Then checkIftermEqualppt = "FALSE"
        If P.Equals("844") Then checkIftermEqualppt = "TRUE"
        If P.Equals("843") Then checkIftermEqualppt = "TRUE"
        If P.Equals("845") Then checkIftermEqualppt = "FALSE"
        If P.Equals("842") Then checkIftermEqualppt = "FALSE"
        If P.Equals("846") Then checkIftermEqualppt = "FALSE"
        If P.Equals("905") Then checkIftermEqualppt = "FALSE"
        If P.Equals("847") Then checkIftermEqualppt = "FALSE"
        If P.Equals("848") Then checkIftermEqualppt = "FALSE"
        If P.Equals("850") Then checkIftermEqualppt = "FALSE"


        ' Most codes from here on give the same result as the code 100 lower; for example, 920 and
        ' 820 both give FALSE.
        If P.Equals("917") Then checkIftermEqualppt = "FALSE"
        If P.Equals("914") Then checkIftermEqualppt = "TRUE"
        If P.Equals("920") Then checkIftermEqualppt = "FALSE"
        If P.Equals("921") Then checkIftermEqualppt = "FALSE"
        If P.Equals("916") Then checkIftermEqualppt = "FALSE"
        If P.Equals("915") Then checkIftermEqualppt = "TRUE"
        If P.Equals("918") Then checkIftermEqualppt = "TRUE"
        If P.Equals("922") Then checkIftermEqualppt = "TRUE"
        If P.Equals("923") Then checkIftermEqualppt = "TRUE"
        If P.Equals("927") Then checkIftermEqualppt = "TRUE"
        If P.Equals("928") Then checkIftermEqualppt = "FALSE"
        If P.Equals("926") Then checkIftermEqualppt = "FALSE"
        If P.Equals("931") Then checkIftermEqualppt = "FALSE"
        If P.Equals("932") Then checkIftermEqualppt = "TRUE"
        If P.Equals("933") Then checkIftermEqualppt = "FALSE"
        If P.Equals("934") Then checkIftermEqualppt = "FALSE"
        ' 187, 905 and 936 appear more than once, and all their tests give FALSE. Because the last
        ' match wins, changing one of these codes means changing its last occurrence.
        If P.Equals("187") Then checkIftermEqualppt = "FALSE"
        If P.Equals("938") Then checkIftermEqualppt = "TRUE"
        If P.Equals("937") Then checkIftermEqualppt = "TRUE"
        If P.Equals("936") Then checkIftermEqualppt = "FALSE"
        If P.Equals("936") Then checkIftermEqualppt = "FALSE"
        If P.Equals("935") Then checkIftermEqualppt = "TRUE"
        If P.Equals("941") Then checkIftermEqualppt = "FALSE"
        If P.Equals("944") Then checkIftermEqualppt = "TRUE"
        If P.Equals("943") Then checkIftermEqualppt = "TRUE"
        If P.Equals("945") Then checkIftermEqualppt = "FALSE"
        If P.Equals("942") Then checkIftermEqualppt = "FALSE"
        If P.Equals("946") Then checkIftermEqualppt = "FALSE"
        If P.Equals("905") Then checkIftermEqualppt = "FALSE"
        If P.Equals("947") Then checkIftermEqualppt = "FALSE"
        If P.Equals("948") Then checkIftermEqualppt = "FALSE"
        If P.Equals("950") Then checkIftermEqualppt = "FALSE"

    End Function

    ''' <summary>
    ''' Adds the term in years to the year part of a ten-character dd/mm/yyyy date and keeps the day
    ''' and month text as given. For "01/02/2000" and term "15" the result is "01/02/2015". Any
    ''' other length, a missing "/", or a non-numeric year or term gives "00/00/0000".
    ''' </summary>
    Public Shared Function MatDate(ByVal xDOC As String, ByVal xTerm As String) As String

        Dim retmd As String = "00/00/0000"

        Try

            If xDOC.Length > 10 Then
                Return retmd
            End If


            If xDOC.Length < 10 Then
                Return retmd
            End If

            If xDOC.Contains("/") = False Then
                Return retmd
            End If

            Dim wl() As String = xDOC.Split("/")

            Return wl(0) + "/" + wl(1) + "/" + Convert.ToString(Convert.ToInt32(wl(2)) + Convert.ToInt32(xTerm))

        Catch ex As Exception

        End Try


        Return retmd

    End Function

    ''' <summary>
    ''' Returns the premium paying term as text. 0 means no rule matched or the calculation failed,
    ''' which PolicyStatusMessage treats as having no revival figures.
    ''' </summary>
    Public Shared Function gPPT(ByVal plan As String, ByVal xTerm As String, ByVal mode As String) As String


        ' Both conversions sit outside the Try, so a non-numeric term or an empty mode throws to
        ' the caller instead of returning 0.
        Dim lTerm As Integer = Convert.ToInt32(xTerm)
        mode = mode.Substring(0, 1)

        Try

            Dim retunValue As Integer = 0
            Dim tp As String = checkIftermEqualppt(plan)

            ' A mode whose first letter is "S" gives 1 before the plan is looked at.
            If mode.Equals("S") Then
                retunValue = 1
                Return retunValue
            End If

            ' Plans flagged "TRUE" return the term unchanged, and the fixed rules below apply only
            ' to the others.
            If tp.Equals("TRUE") Then
                retunValue = lTerm
                Return retunValue
            End If

            ' Each rule returns at its first match, so a plan listed in two rules gets the value
            ' of the earlier one. Results come back as text through implicit conversion, so 15
            ' becomes "15".
            If plan.Equals("820") Or plan.Equals("920") Then
                retunValue = 15
                Return retunValue
            End If

            If plan.Equals("821") Or plan.Equals("921") Then
                retunValue = 20
                Return retunValue
            End If


            ' These plans return the term minus three, so 21 gives 18. The next group returns the
            ' term minus five.
            If plan.Equals("106") Or plan.Equals("167") Or plan.Equals("833") Or plan.Equals("933") Then
                retunValue = (lTerm) - 3
                Return retunValue
            End If


            If plan.Equals("107") Or plan.Equals("184") Or plan.Equals("185") Or plan.Equals("804") Or plan.Equals("834") Or plan.Equals("934") Then
                retunValue = (lTerm) - 5
                Return retunValue
            End If


            If plan.Equals("801") Then
                retunValue = 3
                Return retunValue
            End If


            If plan.Equals("196") Then
                retunValue = 9
                Return retunValue
            End If

            If plan.Equals("186") Or plan.Equals("187") Or plan.Equals("188") Then
                retunValue = 5
                Return retunValue
            End If

            If plan.Equals("178") Then
                retunValue = 10
                Return retunValue
            End If

            If plan.Equals("167") Then
                retunValue = 5
                Return retunValue
            End If


            ' Plans 151 and 162 map only the terms 5, 10, 15, 20 and 25, to 3, 6, 10, 12 and 16
            ' respectively. Any other term returns 0.
            If (plan.Equals("151") Or plan.Equals("162")) Then
                If lTerm = 5 Then
                    retunValue = 3
                    Return retunValue
                End If

                If lTerm = 10 Then
                    retunValue = 6
                    Return retunValue
                End If

                If lTerm = 15 Then
                    retunValue = 10
                    Return retunValue
                End If

                If lTerm = 20 Then
                    retunValue = 12
                    Return retunValue
                End If

                If lTerm = 25 Then
                    retunValue = 16
                    Return retunValue
                End If
                Return retunValue
            End If

            If plan.Equals("159") Then
                ' This simplifies to the term minus 8, so a term of 21 gives 13 and a term below 8
                ' gives a negative value.
                retunValue = (18) - ((26) - (lTerm))
                Return retunValue
            End If


            If plan.Equals("48") Then
                retunValue = (lTerm) - 5
                Return retunValue
            End If


            If plan.Equals("108") Then
                retunValue = 18
                Return retunValue
            End If


            ' Every plan other than 836 and 936 stops inside this block. 830 and 930 give 9, 847
            ' and 947 give the term minus 4 (so 20 gives 16), and all remaining plans return the
            ' term unchanged.
            If (plan.Equals("836") Or plan.Equals("936")) = False Then

                If (plan.Equals("830") Or plan.Equals("930")) = False Then

                    If (plan.Equals("847") Or plan.Equals("947")) = False Then
                        retunValue = (lTerm)
                        Return retunValue
                    Else
                        retunValue = (lTerm) - 4
                        Return retunValue
                    End If
                End If
                retunValue = 9
                Return retunValue
            End If


            ' Only 836 and 936 reach this point. Their terms 16, 21 and 25 map to 10, 15 and 16,
            ' and any other term returns 0.
            If lTerm = 16 Then
                retunValue = 10
                Return retunValue
            End If

            If lTerm = 21 Then
                retunValue = 15
                Return retunValue
            End If

            If lTerm = 25 Then
                retunValue = 16
                Return retunValue
            End If
            Return retunValue

        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Cuts the text at its first decimal point without rounding, so "1234.99" gives "1234" and
    ''' ".5" gives an empty string. Text without a point is returned unchanged.
    ''' </summary>
    Public Shared Function DropDecimals(ByVal NS As String) As String

        Dim addString As String = ""

        Try
            addString = NS
            ' A Nothing input makes Contains throw, and the Catch then returns Nothing, because
            ' addString was already set to the input.
            If addString.Contains(".") Then
                addString = addString.Substring(0, addString.IndexOf("."))
            End If
        Catch ex As Exception

        End Try

        Return addString

    End Function


    ''' <summary>
    ''' Reorders a ten-character dd/mm/yyyy date into yyyymmdd digits so that dates compare
    ''' correctly as integers; for example, "01/02/2000" becomes "20000201". Any other length, or a
    ''' missing "/", returns "0".
    ''' </summary>
    Public Shared Function RevInt(ByVal olddate As String) As String
        If olddate.Length > 10 Then
            Return "0"
        End If
        If olddate.Length < 10 Then
            Return "0"
        End If
        If olddate.Contains("/") = False Then
            Return "0"
        End If

        ' With only one "/", the third part is missing and d(2) throws, since nothing here catches
        ' it. Parts beyond the third are ignored.
        Dim d() As String = olddate.Split("/")

        Return d(2) + d(1) + d(0)
    End Function


End Class
