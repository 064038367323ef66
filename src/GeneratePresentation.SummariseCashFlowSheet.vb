' Reads every row of the cashflowsheet table in age order and collapses rows with the same xage
' into one summary group, keeping running totals in the form's saved* fields. When the age
' changes, the method sets the COMBO tax figures for the finished group, calls WriteSummary, and
' then starts a new group from the current row. After the loop it writes the last group, closes
' the connection and calls SummariseTheSummary. The saved* and COMBO fields are shared state, and
' they are set before each WriteSummary call.
Imports System.Data.OleDb


Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Sub SummariseCashFlowSheet()

        Dim ADOcmd As OleDbCommand
        Dim myReader As OleDbDataReader
        Dim strSQL As String
        Dim xtaxsavable As Double

        ' Grouping only compares each row with the previous one, so the ORDER BY xage is required;
        ' without it, rows for one age could be split across several summaries.
        strSQL = "select * from cashflowsheet order by   xage "

        Dim m_dbConnection As OleDbConnection
        m_dbConnection = New OleDbConnection(m.strConnXLDB)

        If m_dbConnection.State = ConnectionState.Closed Then
            m_dbConnection.Open()
        End If



        ADOcmd = New OleDbCommand(strSQL, m_dbConnection)
        myReader = ADOcmd.ExecuteReader()


        ' -1 means no group has started yet, so the first row seeds a group instead of triggering
        ' a write. This works only if no real xage equals -1.
        SavedXage = -1

        Do While myReader.Read()


            If SavedXage = -1 Then

                ' The first row is copied as it is. Rates, psr, csrno and year come from this row,
                ' and later rows of the same age add to the amounts.
                SavedXage = myReader.Item("xage")

                savedxpsr1 = myReader.Item("xpsr1")
                savedxpsr2 = myReader.Item("xpsr2")

                savedxcsrno = myReader.Item("xcsrno")
                savedxyear = myReader.Item("xYear")

                savedxSA = myReader.Item("xsa")
                savedxMultiplier = myReader.Item("xsamultiplier")

                savedxBonusRate = myReader.Item("xBonusRate")
                savedxBonusAmount = myReader.Item("xBonusAmount")
                savedxFabRate = myReader.Item("xFABrate")

                savedxFabAmount = myReader.Item("xfabamount")
                savedxLAamount = myReader.Item("xLAamount")

                savedxaccsa = myReader.Item("xaccsa")
                savedxtrsa = myReader.Item("xtrsa")
                savedxcirsa = myReader.Item("xcirsa")

                savedxAnnualisedPremium = myReader.Item("xannualisedpremium")
                savedxTaxSaved = myReader.Item("xtaxsaved")
                savedxAnnualisedPremiumPT = Val(myReader.Item("xannualisedpremiumPT"))
                savedxSVamount = myReader.Item("xsvamount")

                savedxLoanAmount = myReader.Item("xloanamount")
                savedxMatSBamount = myReader.Item("xsbmatamount")

                savedxNaturalRiskCover = myReader.Item("xNaturalRiskCover")
                savedxAccidentRiskCover = myReader.Item("xAccidentRiskCover")
                ' The multiplier read above is replaced by 1 for the first group. Neither other
                ' branch assigns it, so later groups keep this value.
                savedxMultiplier = 1

            Else

                ' A new age closes the previous group: its tax figures are set and written, and
                ' then the current row seeds the next group.
                If SavedXage <> myReader.Item("xage") Then

                    ' When MultiBit is not "N", the tax saving is recomputed from the group's
                    ' total premium, capped at 100000, at m.TaxSlabSaved percent. For example, a
                    ' premium of 150000 with a rate of 30 gives 100000*30/100 = 30000 saved and
                    ' 120000 net. A premium of zero or less leaves both values at 0.
                    If m.MultiBit <> "N" Then


                        COMBOIncomeTaxSaving = 0
                        COMBONetAnnualisedPremiumAfterTax = 0

                        If savedxAnnualisedPremium > 0 Then

                            xtaxsavable = savedxAnnualisedPremium

                            If xtaxsavable > 100000 Then
                                xtaxsavable = 100000
                            End If

                            COMBOIncomeTaxSaving = Math.Round((xtaxsavable * m.TaxSlabSaved) / 100)
                            COMBONetAnnualisedPremiumAfterTax = Math.Round(savedxAnnualisedPremium - COMBOIncomeTaxSaving)

                        End If


                    Else ' no multibit

                        ' With MultiBit "N", the summed per-row values from xtaxsaved and
                        ' xannualisedpremiumPT are used unchanged.
                        COMBOIncomeTaxSaving = savedxTaxSaved
                        COMBONetAnnualisedPremiumAfterTax = savedxAnnualisedPremiumPT

                    End If

                    WriteSummary()

                    SavedXage = myReader.Item("xage")

                    savedxpsr1 = myReader.Item("xpsr1")
                    savedxpsr2 = myReader.Item("xpsr2")

                    savedxyear = myReader.Item("xYear")

                    savedxcsrno = myReader.Item("xcsrno")

                    savedxSA = myReader.Item("xsa")

                    savedxBonusRate = myReader.Item("xBonusRate")
                    savedxBonusAmount = myReader.Item("xBonusAmount")
                    savedxFabRate = myReader.Item("xFABrate")

                    savedxFabAmount = myReader.Item("xfabamount")
                    savedxLAamount = myReader.Item("xLAamount")

                    savedxaccsa = myReader.Item("xaccsa")
                    savedxtrsa = myReader.Item("xtrsa")
                    savedxcirsa = myReader.Item("xcirsa")

                    savedxAnnualisedPremium = myReader.Item("xannualisedpremium")
                    savedxTaxSaved = myReader.Item("xtaxsaved")
                    savedxAnnualisedPremiumPT = Val(myReader.Item("xannualisedpremiumPT"))
                    savedxSVamount = myReader.Item("xsvamount")

                    savedxLoanAmount = myReader.Item("xloanamount")
                    savedxMatSBamount = myReader.Item("xsbmatamount")

                    ' A DBNull risk cover becomes 0 here, so the later Val additions start from a
                    ' number.
                    If IsDBNull(myReader.Item("xNaturalRiskCover")) Then
                        savedxNaturalRiskCover = 0

                    Else
                        savedxNaturalRiskCover = myReader.Item("xNaturalRiskCover")
                    End If

                    If IsDBNull(myReader.Item("xAccidentRiskCover")) Then
                        savedxAccidentRiskCover = 0
                    Else
                        savedxAccidentRiskCover = myReader.Item("xAccidentRiskCover")
                    End If


                Else

                    ' For the same age, xYear takes the latest row's value and the amounts are
                    ' added through Val, which turns non-numeric text into 0. Rates, psr and csrno
                    ' keep the group's first values.
                    savedxyear = myReader.Item("xYear")
                    savedxSA = savedxSA + Val(myReader.Item("xsa"))

                    savedxBonusAmount = savedxBonusAmount + Val(myReader.Item("xBonusAmount"))
                    savedxFabAmount = savedxFabAmount + Val(myReader.Item("xfabamount"))
                    savedxLAamount = savedxLAamount + Val(myReader.Item("xLAamount"))

                    savedxaccsa = savedxaccsa + Val(myReader.Item("xaccsa"))
                    savedxtrsa = savedxtrsa + Val(myReader.Item("xtrsa"))
                    savedxcirsa = savedxcirsa + Val(myReader.Item("xcirsa"))

                    savedxAnnualisedPremium = savedxAnnualisedPremium + Val(myReader.Item("xannualisedpremium"))
                    savedxTaxSaved = savedxTaxSaved + Val(myReader.Item("xtaxsaved"))
                    savedxAnnualisedPremiumPT = savedxAnnualisedPremiumPT + Val(myReader.Item("xannualisedpremiumPT"))
                    savedxSVamount = savedxSVamount + Val(myReader.Item("xsvamount"))

                    savedxLoanAmount = savedxLoanAmount + Val(myReader.Item("xloanamount"))
                    savedxMatSBamount = savedxMatSBamount + Val(myReader.Item("xsbmatamount"))

                    If Not IsNothing(myReader.Item("xNaturalRiskCover")) Then
                        savedxNaturalRiskCover = savedxNaturalRiskCover + Val(myReader.Item("xNaturalRiskCover"))
                    End If
                    savedxAccidentRiskCover = savedxAccidentRiskCover + Val(myReader.Item("xAccidentRiskCover"))


                End If

            End If


        Loop

        ' For the final group, both MultiBit paths set the tax figures to 0 and do not compute
        ' them as the loop does.
        If m.MultiBit <> "N" Then

            COMBOIncomeTaxSaving = 0
            COMBONetAnnualisedPremiumAfterTax = 0

        Else

            COMBOIncomeTaxSaving = 0
            COMBONetAnnualisedPremiumAfterTax = 0

        End If

        ' If the table had no rows, WriteSummary still runs here with SavedXage at -1.
        WriteSummary()


        m_dbConnection.Close()

        ' SummariseTheSummary runs only after every group has been written and the connection is
        ' closed.
        SummariseTheSummary()

    End Sub

End Class
