Imports System.Data.SQLite

Partial Public Class images
    Inherits Form

    ''' <summary>
    ''' Fills Lines with the title and advantages text for one plan. a is the plan number as text
    ''' and b is the language. Both are compared against literals, so a value with surrounding
    ''' spaces or leading zeros, such as "014", matches no block. Every English block writes indices
    ''' 0 to 14, so Lines must already hold at least 15 entries or the first matching block fails on
    ''' assignment. If no block matches, Lines keeps whatever it held before, which may be text from
    ''' an earlier plan. That covers an unknown plan number, any language other than "English", and
    ''' "Hindi". A caller that needs a blank result on a miss has to clear Lines itself before
    ''' calling.
    ''' </summary>
    Private Sub Advantages(ByVal a As String, ByVal b As String)
        ' Each plan is its own If statement rather than part of one ElseIf chain, so every test
        ' runs on every call. Plan numbers differ from block to block, so at most one English
        ' block matches and the order of the blocks has no effect. If a number were ever repeated,
        ' the later block would win, because each block rewrites all 15 lines. And is used rather
        ' than AndAlso, so both comparisons are always evaluated. With plain string tests this
        ' changes nothing.
        If a = "14" And b = "English" Then
            ' The title is the plan number, a hyphen and a name, and that number is typed
            ' separately from the "14" tested above. Changing which number selects this text
            ' leaves the title showing the old number unless both are edited together.
            Lines(0) = "14-Endowment Assurance"
            ' Index 1 is blank for most plans, but plans 41, 50 and 48 put a second title line
            ' there. Code that reads Lines cannot assume index 1 is empty. A title that outgrows
            ' one slot uses this index rather than pushing the heading down.
            Lines(1) = ""
            ' Every English block in this method writes the literal "Advantages" at index 2. The
            ' body text of each plan therefore begins at index 3 and has at most 12 slots, index 3
            ' through index 14.
            Lines(2) = "Advantages"
            ' Sentences are wrapped by hand across slots, and nothing here measures or rewraps
            ' them. A slot holds exactly the string written, at whatever length, with its leading
            ' and trailing spaces kept.
            Lines(3) = "* This policy not only makes provisions for the family of the Life Assured in"
            ' A slot without a leading "*" carries on the sentence from the slot above. Here slot
            ' 4 completes the bullet that slot 3 opened. The asterisk is part of the string, so
            ' whatever draws these lines shows it exactly as typed.
            Lines(4) = "event of his early death but also assures a lump sum at a desired age."
            ' Slot 5 ends with "it" and slot 6 starts with "occurs", with no space on either side
            ' of the break. Code that joins slots into one paragraph has to add its own separator,
            ' because plain concatenation would give "itoccurs".
            Lines(5) = "* Premiums are usually payable for the selected term of years or until death if it"
            Lines(6) = "occurs during the term period."
            ' This slot ends with a trailing space. If slots 7 and 8 are joined with an added
            ' separator, two spaces end up between "for" and "the". Where the space falls at a
            ' break differs from line to line across the method.
            Lines(7) = "* This Is the most popular form of life assurance since It not only makes provision for "
            Lines(8) = "the family of the Life Assured in the event of his early death, but also assures a lump sum"
            Lines(9) = "at any desired age."
            ' Slot 10 opens a new paragraph without the "*" marker. The asterisk alone cannot tell
            ' whether a slot starts a paragraph. The same layout appears in the blocks for plans
            ' 88, 133 and 178.
            Lines(10) = "Being an endowment assurance policy, this plan Is apt for people of all ages and social"
            Lines(11) = "groups who wish to protect their families from a financial setback that may occur owing "
            Lines(12) = "to their demise."
            ' Unused slots are set to "" rather than skipped. This way no text from a previously
            ' shown plan survives at the end of the list. Any new or edited block has to assign
            ' all 15 indices for the same reason.
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "" And b = "Hindi" Then

        End If
        ' As with every block here, this English text is used only when b is exactly "English".
        ' The Hindi branch that follows assigns nothing, so Lines is left as it was.
        If a = "75" And b = "English" Then
            ' With a = "75" and b = "English", this is the only If test in the method that is
            ' true, so these 15 assignments are the whole result. The ElseIf paired with this If
            ' is not tested at all on that call, because its If already matched.
            Lines(0) = "75-Money Back Plan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            ' The apostrophe in "Corporation’s" is the typographic right quote, not the ASCII
            ' apostrophe, and it appears in many blocks. A search or comparison written with the
            ' ASCII character will not find it. Whatever displays Lines needs a font that has this
            ' glyph.
            Lines(3) = "* This Is a with-profit plan and participate in the profits of the Corporation’s life"
            Lines(4) = "insurance business."
            Lines(5) = "* It gets a share of the profits in the form of bonuses. Simple Reversionary Bonuses"
            Lines(6) = "are declared per thousand Sum Assured annually at the end of each financial year."
            Lines(7) = "* The Sum Assured plus all bonuses to date Is payable In a lump sum upon the death"
            Lines(8) = "of the life assured during the policy term irrespective of the Survival benefit/ benefits"
            Lines(9) = "paid earlier."
            Lines(10) = "* Premiums are payable yearly, half-yearly, quarterly, monthly or through salary"
            Lines(11) = "deductions as opted by you throughout the term of the policy, or till the earlier "
            Lines(12) = "death."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "75" And b = "Hindi" Then

        End If
        ' Plans 88 and 133 share their wording apart from the title, the table number and the
        ' cover multiple in slot 7. Plan 88 fits its closing sentence into slot 12, while plan 133
        ' splits it across slots 12 and 13. As a result the two blocks leave different numbers of
        ' blank slots at the end.
        If a = "88" And b = "English" Then
            Lines(0) = "88-Jeevan Mitra Double Cover"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This Is an Endowment Assurance plan that provides greater financial protection "
            Lines(4) = "against death throughout the term of plan."
            Lines(5) = "* Bonuses : This Is a with-profit plan and participates in the profits of the Corporation’s"
            Lines(6) = "life insurance business."
            ' The plan number appears again inside this body sentence. That makes a third copy,
            ' after the one in the If test and the one in the title, so renumbering the plan means
            ' editing all three.
            Lines(7) = "* Table No 88: Twice the Sum Assured plus all bonuses on the basic sum assured to date"
            Lines(8) = "is payable in a lump sum upon the death of the life assured."
            Lines(9) = "* Maturity Benefit : The Sum Assured plus all bonuses declared up to maturity date is payable"
            Lines(10) = "in a lump sum on survival to the end of the policy term."
            Lines(11) = "Supplementary/Extra Benefits : These are the optional benefits that can be added to your"
            ' This slot holds about 105 characters, against roughly 80 on most other lines,
            ' because the sentence was kept whole. Nothing in this method trims or wraps it, so
            ' whatever displays Lines receives the full length.
            Lines(12) = "basic plan for extra protection/option. An additional premium is required to be paid for these benefits."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "88" And b = "Hindi" Then

        End If
        ' Plan 90 uses slots 3 through 13 for text and leaves only index 14 blank. Its last bullet
        ' already runs across slots 12 and 13. Another wrapped sentence would not fit without
        ' dropping existing text.
        If a = "90" And b = "English" Then
            Lines(0) = "90-Marriage Endow. / Edu. Annuity"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is a with-profit plan and participates in the profits of the Corporation’s life"
            Lines(4) = "insurance business."
            Lines(5) = "* This is an Endowment Assurance plan that provides for benefits on or from the"
            Lines(6) = "selected maturity date to meet the Marriage/Educational expenses of the "
            Lines(7) = "named child."
            Lines(8) = "* The Sum Assured plus accrued bonuses up to maturity is payable on maturity even "
            Lines(9) = "though death occurs during policy term."
            Lines(10) = "* This may be paid In a lump sum or In ten half-yearly installments at the option of the"
            Lines(11) = "beneficiary."
            Lines(12) = "* The Sum Assured plus all bonuses declared up to maturity date Is payable on survival to "
            Lines(13) = "the end of the term either in a lumpsum or in ten half-yearly installments, as opted by you."
            Lines(14) = ""

        ElseIf a = "90" And b = "Hindi" Then

        End If
        ' The age limits in plan 102, such as "12 years" and "7 years", are display text only.
        ' Nothing in this method parses them or checks them against any value, so changing them
        ' affects the wording and nothing else.
        If a = "102" And b = "English" Then
            Lines(0) = "102-Jeevan Kishore"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is an Endowment Assurance Plan available for children of less than"
            Lines(4) = "12 years of age. The policy may be purchased by any of the parent/"
            Lines(5) = "grandparent."
            Lines(6) = "* The risk commences either after 2 years from the date of commencement"
            Lines(7) = "of policy or from the policy anniversary immediately following the "
            Lines(8) = "completion of 7 years of age of child, whichever is later."
            Lines(9) = "* This is a with-profits plan and participates in the profits of the Corporation’s"
            Lines(10) = "life insurance business. It gets a share of the profits in the form of bonuses."
            Lines(11) = "* The Sum Assured along with vested bonuses, if any, is payable ma lump"
            Lines(12) = "sum upon the death of the life assured after the commencement of the risk."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "102" And b = "Hindi" Then

        End If
        ' Each slot is a separate assignment. Removing a bullet from this block therefore means
        ' moving each later line up by hand and setting the freed slot at the end to "". Otherwise
        ' the old last line stays in Lines and shows up twice.
        If a = "103" And b = "English" Then
            Lines(0) = "103-Jeevan Chhaya"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is an Endowment Assurance Plan that provides financial protection against"
            Lines(4) = "death throughout the term of the plan."
            Lines(5) = "* Besides payment of Sum Assured Immediately on death, one-fourth of Sum Assured"
            Lines(6) = "is payable at the end of each of last four years of policy term whether the life"
            Lines(7) = "assured dies or survives the term of the policy."
            Lines(8) = "* One fourth of the sum assured is payable at the end of each of last four years of the"
            Lines(9) = "policy term."
            Lines(10) = "* These are the optional benefits that can beaded to your basic plan for extra protection "
            Lines(11) = "/option. An additional premium is required to be paid for these benefits."
            Lines(12) = "* The policy may be surrendered after it has been In force for 3 years or more."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "103" And b = "Hindi" Then

        End If
        ' Plans 106, 107 and 108 differ in the title and in the multiple named in slot 4: Three,
        ' Four and Five Time Money-Back. The rest of their text matches apart from trailing spaces
        ' and one doubled space. Each copy is its own block, so a wording change must be made in
        ' all three.
        If a = "106" And b = "English" Then
            Lines(0) = "106-Jeevan Surabhi-15 Years"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* A life insurance cover is available throughout the term of the plan which"
            ' The multiple is part of the literal string. Nothing in the method derives it from
            ' the plan number, so "Three" reaches Lines only because it is typed here.
            Lines(4) = "increases after every four yearly intervals. (Three Time Money-Back)."
            Lines(5) = "* Jeevan Surabhi plan is similar to other money back plans. However main"
            Lines(6) = "differences in regular money back plans and Jeevan Surabhi are as under"
            Lines(7) = "* The Sum Assured along with the additional cover, If any, plus all bonuses "
            Lines(8) = "declared till death is payable in a lump sum upon the death of the life assured "
            Lines(9) = "during the policy term."
            Lines(10) = "* Buying a life insurance contract is a long-term commitment. However, surrender"
            Lines(11) = "values are available under the plan on earlier termination of the contract."
            Lines(12) = "* This is a with-profit plan and participate in the profits of the Corporation’s life insurance"
            ' Slot 13 begins with a space because the sentence breaks after "insurance" at the end
            ' of slot 12. A join that adds its own separator would put two spaces at this break.
            Lines(13) = " business. It gets a share of the profits in the form of bonuses."
            Lines(14) = ""

        ElseIf a = "106" And b = "Hindi" Then

        End If
        If a = "107" And b = "English" Then
            Lines(0) = "107-Jeevan Surabhi-20 Years"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* A life insurance cover is available throughout the term of the plan which"
            ' This slot is the one place where the body text of plan 107 differs in wording from
            ' plans 106 and 108. Here it reads "Four Time".
            Lines(4) = "increases after every four yearly intervals. (Four Time Money-Back)."
            Lines(5) = "* Jeevan Surabhi plan is similar to other money back plans. However main"
            Lines(6) = "differences in regular money back plans and Jeevan Surabhi are as under"
            Lines(7) = "* The Sum Assured along with the additional cover, If any, plus all bonuses"
            Lines(8) = "declared till death is payable in a lump sum upon the death of the life assured"
            Lines(9) = "during the policy term."
            Lines(10) = "* Buying a life insurance contract is a long-term commitment. However, surrender"
            Lines(11) = "values are available under the plan on earlier termination of the contract."
            Lines(12) = "* This is a with-profit plan and participate in the profits of the Corporation’s life insurance"
            Lines(13) = " business. It gets a share of the profits in the form of bonuses."
            Lines(14) = ""

        ElseIf a = "107" And b = "Hindi" Then

        End If
        If a = "108" And b = "English" Then
            Lines(0) = "108-Jeevan Surabhi-25 Years"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* A life insurance cover is available throughout the term of the plan which"
            ' Slot 4 here has two spaces before the parenthesis, unlike the matching slot in plans
            ' 106 and 107. The three lines are therefore not character-for-character equal even
            ' where the wording agrees, so comparisons between them must not assume identical
            ' strings.
            Lines(4) = "increases after every four yearly intervals.  (Five Time Money-Back)."
            Lines(5) = "* Jeevan Surabhi plan is similar to other money back plans. However main"
            Lines(6) = "differences in regular money back plans and Jeevan Surabhi are as under"
            Lines(7) = "* The Sum Assured along with the additional cover, If any, plus all bonuses"
            Lines(8) = "declared till death is payable in a lump sum upon the death of the life assured"
            Lines(9) = "during the policy term."
            Lines(10) = "* Buying a life insurance contract is a long-term commitment. However, surrender"
            Lines(11) = "values are available under the plan on earlier termination of the contract."
            Lines(12) = "* This is a with-profit plan and participate in the profits of the Corporation’s life insurance"
            Lines(13) = " business. It gets a share of the profits in the form of bonuses."
            Lines(14) = ""

        ElseIf a = "108" And b = "Hindi" Then

        End If
        ' For plan 133, the title and slot 7 carry "133" and "Thrice". The split closing sentence
        ' puts "these benefits." at index 13, so only index 14 is blank here, compared with 13 and
        ' 14 for plan 88.
        If a = "133" And b = "English" Then
            Lines(0) = "133-Jeevan Mitra Triple Cover"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This Is an Endowment Assurance plan that provides greater financial protection "
            Lines(4) = "against death throughout the term of plan."
            Lines(5) = "* Bonuses : This Is a with-profit plan and participates in the profits of the Corporation’s"
            Lines(6) = "life insurance business."
            Lines(7) = "* Table No 133: Thrice the Sum Assured plus all bonuses on the basic sum assured to date"
            Lines(8) = "is payable in a lump sum upon the death of the life assured."
            Lines(9) = "* Maturity Benefit : The Sum Assured plus all bonuses declared up to maturity date is payable"
            Lines(10) = "in a lump sum on survival to the end of the policy term."
            Lines(11) = "Supplementary/Extra Benefits : These are the optional benefits that can be added to your"
            Lines(12) = "basic plan for extra protection/option. An additional premium is required to be paid for"
            Lines(13) = "these benefits."
            Lines(14) = ""

        ElseIf a = "133" And b = "Hindi" Then

        End If
        ' Plan 149 uses slots 3 through 11 and leaves indices 12, 13 and 14 blank. Plans 179, 41,
        ' 50, 43 and 190 use the same layout. Those blocks end with three explicit "" assignments,
        ' which clear longer text left over from an earlier plan.
        If a = "149" And b = "English" Then
            Lines(0) = "149-Jeevan Anand"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This plan is a combination of Endowment Assurance and Whole Life plans."
            Lines(4) = "* The Sum Assured along with the vested bonuses Is payable on death in a lump sum."
            ' Amounts such as "Rs5 lakh", and the age 70 in slot 6, are plain characters. This
            ' method never converts or checks them, and no numeric value is worked out from any of
            ' the text.
            Lines(5) = "* An additional Sum Assured (subject to a limit of Rs5 lakh) is payable in a lumpsum "
            Lines(6) = "on death due to accident up to age 70 of life assured."
            Lines(7) = "* These are the optional benefits that can be added to your basic plan for extra "
            Lines(8) = "protection/option."
            Lines(9) = "* An additional premium is required to be paid for these benefits."
            Lines(10) = "* Buying a life insurance contract is a long-term commitment. However, surrender values "
            Lines(11) = "are available on the plan on earlier termination of the contract."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "149" And b = "Hindi" Then

        End If
        ' Plan 159 has a doubled space in slot 4 and another in slot 7. Spaces inside these
        ' strings reach Lines exactly as typed, so text matching has to use the same spacing.
        If a = "159" And b = "English" Then
            Lines(0) = "159-Komal Jeevan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is a Children's Money Back Plan that provides financial protection against "
            Lines(4) = "death during  the term of plan with periodic payments on survival at specified "
            Lines(5) = "durations."
            Lines(6) = "* This plan can be purchased by any of the parent or grandparent for a child aged"
            Lines(7) = "0  to 10 years."
            Lines(8) = "* The risk commences either after 2 years from the date of commencement of policy"
            Lines(9) = "or from the policy anniversary immediately following the completion of 7 years of "
            Lines(10) = "age of child, whichever is later."
            ' The rate "Rs.75 per thousand" is fixed text in this slot. If the rate changes, this
            ' literal is the only place in the method that holds it.
            Lines(11) = "* The policy provides for the Guaranteed Additions at the rate of Rs.75 per thousand Sum"
            Lines(12) = "Assured for each completed year."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "159" And b = "Hindi" Then

        End If
        ' Plan 165 writes text into slots 3 through 12 and blanks 13 and 14. Its bullets each
        ' begin with "* " followed by one space, the same prefix used by plan 14.
        If a = "165" And b = "English" Then
            Lines(0) = "165-Jeevan Saral"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This Is an Endowment Assurance plan where the proposer has simply to "
            Lines(4) = "choose the amount and mode of premium payment."
            Lines(5) = "* The plan provides financial protection against death throughout the term of the"
            Lines(6) = "plan. The death benefit is directly related to the premiums paid."
            Lines(7) = "* The Maturity Sum Assured depends on the age at entry of the life to be assured and "
            Lines(8) = "is payable on survival to the end of the policy term."
            Lines(9) = "* Premiums are payable yearly, half-yearly, quarterly, or monthly through salary deductions"
            Lines(10) = "as opted by you throughout the term of the policy or till earlier death."
            Lines(11) = "* This Is a with-profits plan and participates in the profits of the Corporation’s life insurance "
            Lines(12) = "business."
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "165" And b = "Hindi" Then

        End If
        If a = "179" And b = "English" Then
            Lines(0) = "179-New Bima Gold"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* Payable in case of life assured surviving to the end of the specified durations"
            Lines(4) = "provided the policy is in full force as given below:"
            Lines(5) = "* Payment of an amount equal to Sum Assured under the Basic Plan on death of"
            Lines(6) = "the Life Assured during the policy term provided the life cover is in force."
            Lines(7) = "* Accident Benefit rider shall be available as an optional benefit for a premium at the"
            Lines(8) = "rate of Re.1 per thousand Accident Benefit Rider Sum Assured."
            ' The "%" in "50%" is an ordinary character. Visual Basic string literals give it no
            ' special meaning, so Lines holds exactly "50%" with no formatting applied.
            Lines(9) = "* During the extended term: Payment of an amount equal to 50% of Sum Assured"
            Lines(10) = "under the Basic Plan on death of the Life Assured during the extended term provided all the"
            Lines(11) = "premiums under the policy have been paid."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "179" And b = "Hindi" Then

        End If


        ' Plan 178 comes after 179 in the file. Since each block tests its own number, this order
        ' has no effect on which text is chosen.
        If a = "178" And b = "English" Then
            ' This title has no trailing space, while several later titles, such as those for
            ' plans 167, 168 and 43, end with one. Code that compares titles against fixed text
            ' has to allow for that difference.
            Lines(0) = "178-Jeevan Tarang"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is a with-profits whole of life plan which provides for annual survival "
            ' The rate is written as "5.5 %" with a space before the percent sign. It is text, not
            ' a number, so nothing keeps it in line with rates mentioned elsewhere in Lines.
            Lines(4) = "benefit at a rate of 5.5 % of the Sum Assured after the chosen "
            Lines(5) = "Accumulation Period."
            Lines(6) = "* The vested bonuses in a lump sum are payable on survival to the end of the"
            Lines(7) = "Accumulation Period or on earlier death."
            Lines(8) = "* Further, the Sum Assured, along with Loyalty Additions, If any, is payable on"
            Lines(9) = "survival to age 100 years or on earlier death."
            Lines(10) = "* In case of death of the Life Assured during the Accumulation Period, the Sum Assured"
            Lines(11) = "along with vested reversionary bonuses is payable."
            Lines(12) = "In case of death of the Life Assured any time after the Accumulation Period, the Sum"
            Lines(13) = "Assured along with Loyalty Addition, if any is payable."
            Lines(14) = ""

        ElseIf a = "178" And b = "Hindi" Then

        End If
        ' In plan 807, the bullets run from slot 3 to slot 13 and slot 14 is blank. Slot 3 has a
        ' doubled space after its first word, kept as typed.
        If a = "807" And b = "English" Then
            Lines(0) = "807-Jeevan Ankur"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* LIC’s  Jeevan Ankur is a conventional with profits plan, specially"
            Lines(4) = "designed to meet the educational and other needs of your child."
            Lines(5) = "* The risk cover under this plan will be on your life as a parent and the named"
            Lines(6) = "child shall be the nominee under the plan."
            Lines(7) = "* You may choose the following optional riders by payment of additional premium"
            Lines(8) = "* Loyalty Addition: Depending upon the Corporation’s experience the policy will be eligible"
            Lines(9) = "for Loyalty addition on the stipulated date of maturity irrespective of survival"
            Lines(10) = "of Life Assured."
            Lines(11) = "* Accident Benefit Rider: This benefit Is available under regular premium policies only."
            ' Slot 12 continues the rider bullet opened in slot 11. It has no asterisk and no
            ' leading space, so a reader that treats every slot without "*" as a continuation
            ' joins it correctly.
            Lines(12) = "An additional sum equal to Accident Benefit Rider Sum Assured is payable upon "
            Lines(13) = "death due to accident."
            Lines(14) = ""

        ElseIf a = "807" And b = "Hindi" Then

        End If
        ' This block fills all 15 slots with no blank padding. Adding a sentence therefore means
        ' either enlarging Lines, along with everything that reads it, or shortening the existing
        ' text.
        If a = "89" And b = "English" Then
            Lines(0) = "89-Joint Life Plan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "* This is an Endowment Assurance Plan issued on the lives of husband and"
            Lines(4) = "wife. The plan provides financial protection against death of both the lives."
            Lines(5) = "* It pays the maturity amount on survival of one or both the lives to the end of"
            Lines(6) = "the policy term."
            Lines(7) = "* Death Benefit: On first death the Sum assured is payable In a lumpsum. If the"
            ' This continuation slot starts with a space, while slot 7 above ends without one. At
            ' this break the space belongs to the second slot, the reverse of the arrangement at
            ' the wrap after slot 3.
            Lines(8) = " survivor of the two lives dies thereafter during the remaining policy term, Sum"
            Lines(9) = "Assured along with the all bonuses is payable again In a lumpsum."
            Lines(10) = "* Maturity Benefit: It one or both the lives survive till the end of the policy term, Sum"
            Lines(11) = "Assured along with all bonuses declared up to maturity date is payable in a lump sum."
            Lines(12) = "* The policy may be surrendered after it has been in force for 3 years or more. The"
            Lines(13) = "guaranteed surrender value is 30% of the basic premiums paid excluding the first"
            Lines(14) = " year’s premium."

        ElseIf a = "89" And b = "Hindi" Then

        End If
        ' Plan 2 uses "*" followed by two spaces as its bullet prefix, where plan 14 uses one.
        ' Code that detects bullets by the prefix "* " still matches. Code that strips exactly two
        ' characters, however, turns "*  This plan" into " This plan", keeping a leading space.
        If a = "2" And b = "English" Then
            Lines(0) = "2-Whole Life Policy"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This plan is mainly devised to create an estate for the heirs of the policyholder "
            Lines(4) = "as the plan basically provides for payment of sum assured plus bonuses on the "
            ' Slot 5 ends with two trailing spaces. They stay in Lines as written, so the visible
            ' length of this line is two characters more than its text.
            Lines(5) = "death of the policyholder.  "
            Lines(6) = "*  The premiums under the policy are payable up to age 80 years of the policyholder"
            Lines(7) = " or for a term  of 35 years whichever is later."
            Lines(8) = "*  This is a whole of life assurance plan that provides financial protection against"
            Lines(9) = " death through out the  lifetime of the Life Assured."
            Lines(10) = "*  This is a with-profit plan and participates in the profits of the Corporation’s"
            Lines(11) = " life insurance business."
            Lines(12) = "*  Death Benefit : The Sum Assured plus all bonuses to date is payable in a lump"
            Lines(13) = " sum upon the death of the life assured."
            Lines(14) = ""

        ElseIf a = "2" And b = "Hindi" Then

        End If
        ' Apart from the title, this text matches plan 2 line for line. The blocks share nothing,
        ' so a wording change has to be made in both if they are to stay alike.
        If a = "5" And b = "English" Then
            Lines(0) = "5-Whole Life Policy"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This plan is mainly devised to create an estate for the heirs of the policyholder "
            Lines(4) = "as the plan basically provides for payment of sum assured plus bonuses on the "
            Lines(5) = "death of the policyholder.  "
            Lines(6) = "*  The premiums under the policy are payable up to age 80 years of the policyholder"
            Lines(7) = " or for a term  of 35 years whichever is later."
            Lines(8) = "*  This is a whole of life assurance plan that provides financial protection against"
            Lines(9) = " death through out the  lifetime of the Life Assured."
            Lines(10) = "*  This is a with-profit plan and participates in the profits of the Corporation’s"
            Lines(11) = " life insurance business."
            Lines(12) = "*  Death Benefit : The Sum Assured plus all bonuses to date is payable in a lump"
            Lines(13) = " sum upon the death of the life assured."
            Lines(14) = ""

        ElseIf a = "5" And b = "Hindi" Then

        End If
        ' Plan 8 fills slots 3 through 13 and blanks only index 14. Slot 3 ends with a space and
        ' slot 4 also begins with one. A join that adds its own separator therefore produces three
        ' spaces between "life" and "insurance".
        If a = "8" And b = "English" Then
            Lines(0) = "8-Whole Life Policy (Single Premium)"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Insurance Regulatory & Development Authority (IRDA) requires all life "
            Lines(4) = " insurance companies operating in India to provide official illustrations "
            Lines(5) = "to their customers."
            Lines(6) = "*  This is a whole of life assurance plan that provides financial protection"
            Lines(7) = "against death through out the lifetime of the Life Assured."
            Lines(8) = "*  This is a with-profit plan and participates in the profits of the Corporation’s"
            Lines(9) = " life insurance business."
            Lines(10) = "*  Buying a life insurance contract is a long-term commitment. However, "
            Lines(11) = "surrender value is available under the plan on earlier termination of the plan."
            ' The dash in "Value –" is an en dash, not a hyphen. Like the typographic apostrophe,
            ' it is non-ASCII and must be matched exactly by any search over Lines.
            Lines(12) = "*  In practice, the Corporation will pay a Special Surrender Value – which "
            Lines(13) = "is either equal to or more than the Guaranteed Surrender Value. "
            Lines(14) = ""

        ElseIf a = "8" And b = "Hindi" Then

        End If
        ' Plan 41 splits its title across slots 0 and 1. Code that shows only index 0 displays
        ' "41-Children's Deferred Endowment" without "Assurance Plan". The full name comes from
        ' reading both slots.
        If a = "41" And b = "English" Then
            Lines(0) = "41-Children's Deferred Endowment"
            Lines(1) = "Assurance Plan"
            Lines(2) = "Advantages"
            Lines(3) = "*  The Sum Assured along with vested bonuses is payable in a lump sum"
            Lines(4) = " upon the death of the life assured after the deferrement period."
            ' This bullet has three spaces after the asterisk, while the other bullets in the
            ' block have two. The prefix width varies even within one plan.
            Lines(5) = "*   If death occurs before the deferrement period all premiums paid is refunded."
            Lines(6) = "*  Maturity Benefit: Sum assured along with all bonuses declared up to maturity"
            Lines(7) = " date is  payable in lump sum."
            Lines(8) = "*  The policy may be surrendered after it has been in force for 3 years or more."
            Lines(9) = " The minimum surrender  value allowable under this policy is as under:"
            Lines(10) = "*  Buying a life insurance contract is a long-term commitment. However, surrender "
            Lines(11) = "values are available on  the plan on earlier termination of the contract."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "41" And b = "Hindi" Then

        End If
        ' Apart from the plan number in the title, this text matches plan 41 line for line. The
        ' two blocks are independent, so an edit to one does not reach the other.
        If a = "50" And b = "English" Then
            Lines(0) = "50-Children's Deferred Endowment"
            Lines(1) = "Assurance Plan"
            Lines(2) = "Advantages"
            Lines(3) = "*  The Sum Assured along with vested bonuses is payable in a lump sum"
            Lines(4) = " upon the death of the life assured after the deferrement period."
            Lines(5) = "*   If death occurs before the deferrement period all premiums paid is refunded."
            Lines(6) = "*  Maturity Benefit: Sum assured along with all bonuses declared up to maturity"
            Lines(7) = " date is  payable in lump sum."
            Lines(8) = "*  The policy may be surrendered after it has been in force for 3 years or more."
            Lines(9) = " The minimum surrender  value allowable under this policy is as under:"
            Lines(10) = "*  Buying a life insurance contract is a long-term commitment. However, surrender "
            Lines(11) = "values are available on  the plan on earlier termination of the contract."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "50" And b = "Hindi" Then

        End If
        ' Plans 184 and 185 use the same sentences. Here the space at a break sits at the start of
        ' the next line instead of the end of the previous one.
        If a = "184" And b = "English" Then
            Lines(0) = "184-Child Career Plan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This plan is specially designed to meet theincreasing educational and"
            Lines(4) = " other needs of growing children."
            Lines(5) = "*  It provides therisk cover on the life of child not only during the policy"
            Lines(6) = " term but also duringthe extended term (i.e. 7 years after the expiry of policy term). "
            Lines(7) = "*   A number ofSurvival benefits are payable on surviving by the life assured to"
            Lines(8) = " the end ofthe specified durations."
            Lines(9) = "*  You may choose Sum Assured (S.A.), MaturityAge, Policy Term, Mode of "
            Lines(10) = "Premium payment and Premium Waiver Benefit."
            Lines(11) = "*  You may pay the premiums regularly at yearly,half-yearly, quarterly or through "
            Lines(12) = "Salary deductions over the term of policy.Premiums may be paid either for 6"
            Lines(13) = " years or upto 5 years before the policy term."
            Lines(14) = ""

        ElseIf a = "184" And b = "Hindi" Then

        End If
        ' This block repeats plan 184 apart from the title and whether some continuation lines
        ' begin with a space. Each copy has to be edited separately.
        If a = "185" And b = "English" Then
            Lines(0) = "185-Child Career Plan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This plan is specially designed to meet theincreasing educational and "
            Lines(4) = "other needs of growing children."
            Lines(5) = "*  It provides therisk cover on the life of child not only during the policy "
            Lines(6) = "term but also duringthe extended term (i.e. 7 years after the expiry of policy term). "
            Lines(7) = "*   A number ofSurvival benefits are payable on surviving by the life assured to "
            Lines(8) = "the end ofthe specified durations."
            Lines(9) = "*  You may choose Sum Assured (S.A.), MaturityAge, Policy Term, Mode of "
            Lines(10) = "Premium payment and Premium Waiver Benefit."
            Lines(11) = "*  You may pay the premiums regularly at yearly,half-yearly, quarterly or through"
            Lines(12) = " Salary deductions over the term of policy.Premiums may be paid either for 6"
            Lines(13) = "years or upto 5 years before the policy term."
            Lines(14) = ""

        ElseIf a = "185" And b = "Hindi" Then

        End If
        ' Index 1 completes the title started at index 0. Joined with a single space, the two
        ' slots read "48-Endowment Assurance Policy Limited Payment".
        If a = "48" And b = "English" Then
            Lines(0) = "48-Endowment Assurance Policy"
            Lines(1) = "Limited Payment"
            Lines(2) = "Advantages"
            Lines(3) = "*  Just as in the case of limited payment whole life polices, here, too, "
            Lines(4) = "the payment of premium can be limited either to a single payment or "
            Lines(5) = "to a term shorter than the policy."
            Lines(6) = "*  The endowment is, however, payable only at the end of the policy "
            Lines(7) = "term, or on death of the policy holder if it takes place earlier."
            Lines(8) = "*  Such reduced paid-up Policy will not be entitled to participate in "
            Lines(9) = "the profits declared thereafter, but such Bonus as has already been "
            Lines(10) = "declared on the Policy will remain attached hereto."
            Lines(11) = "*  This is the most popular form of life assurance since it not only makes"
            ' Slot 12 ends with a comma followed by two spaces, and slot 13 ends with a trailing
            ' space. Both are stored verbatim. A join with an added separator puts three spaces
            ' after that comma.
            Lines(12) = " provision for the family of the Life Assured in the event of his early death,  "
            Lines(13) = "but also assures a lump sum at any desired age. "
            Lines(14) = ""

        ElseIf a = "48" And b = "Hindi" Then

        End If
        ' In plan 186, most continuation slots begin with a space. Slot 8 does not, and slot 7
        ' ends with a space instead. Both arrangements appear within this one block.
        If a = "186" And b = "English" Then
            Lines(0) = "186-Jeevan Amrit"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Some people, particularly the younger ones, want to have high"
            Lines(4) = " cover at a low cost. Further, many of them  do not want commitment"
            Lines(5) = " to pay premiums for a longer duration."
            Lines(6) = "*  An amount equal to Sum Assured along with vested Simple Reversionary"
            Lines(7) = " Bonuses and Final (Additional) Bonus (if any) is payable in lump sum "
            Lines(8) = "immediately on death of the Life Assured during the term of the policy."
            Lines(9) = "*  Payment of total amount of premiums (excluding extra premiums, if any) paid"
            Lines(10) = " along with vested Reversionary Bonuses and Final (Additional) Bonus, if any,"
            Lines(11) = " in case of Life Assured surviving to the end of the term."
            Lines(12) = "*  Payment of Premiums :  You may pay premiums yearly or half-yearly during"
            Lines(13) = " the premium paying term of 3 or 4 or 5 years."
            Lines(14) = ""

        ElseIf a = "186" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "802" And b = "English" Then
            Lines(0) = "802-Endowment Plus"
            Lines(1) = ""
            Lines(2) = "Advantages"
            ' This bullet uses three spaces after the asterisk and the next one uses two. Code
            ' that aligns text by prefix width will see these two items start at different
            ' columns.
            Lines(3) = "*   Death Benefit: Higher of Sum Assured and thePolicyholder’s Fund "
            Lines(4) = "Value shall be available as death benefit."
            Lines(5) = "*  Maturity Benefit: On the Life Assured surviving tothe end of the policy"
            Lines(6) = " term chosen, an amount equal to  the Policyholder’s FundValue is payable."
            Lines(7) = "*  Investment of Funds: The premiums allocated to purchase units will be"
            Lines(8) = " strictly invested according to the  investment pattern committed in various "
            Lines(9) = "fund types.  Various types of fund and their investment pattern will be "
            Lines(10) = "as under: "
            Lines(11) = "*  Accident Benefit Option: If you are above 18 years of age,you may "
            Lines(12) = "opt for Accident Benefit equal to the amount of life cover subject tominimum "
            Lines(13) = "of Rs. 25,000 and maximum of Rs. 50 lakh (taken all policies with LIC of India"
            ' The last slot ends with a trailing space. Because plan 802 fills every index, this
            ' slot is also the final line of the result.
            Lines(14) = "and other insurers.) "

        ElseIf a = "802" And b = "Hindi" Then

        End If
        ' All 15 slots are used here. The sentence on the last slot ends the block, and nothing
        ' follows it.
        If a = "91" And b = "English" Then
            ' Slot 4 of plan 91 has four consecutive spaces inside the line, after "plan.". They
            ' display as written, since nothing collapses runs of spaces.
            Lines(0) = "91-New Janaraksha Plan"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This is anEndowment Assurance plan that provides financial protection"
            Lines(4) = " against deaththroughout the term of plan.    It pays the maturity amount"
            Lines(5) = " on survival to the endof the term."
            Lines(6) = "*  This is a with-profit plan and participatesin the profits of the Corporation’s"
            Lines(7) = " life insurance business. "
            Lines(8) = "*  DeathBenefit: The Sum Assured plus all bonuses to date ispayable in a "
            Lines(9) = "lump sum upon the death of the life assured during the policy term."
            Lines(10) = "*  The Sum Assured (subject to alimit of Rs.5 lakhs) is payable in a lump"
            Lines(11) = " sum on accidental death of the  life assuredduring the policy term. "
            Lines(12) = "*  Maturity Benefit: The Sum Assured plus all bonuses declared upto"
            Lines(13) = " maturity date is payable in a lump sum on survival to the end of the"
            Lines(14) = " policyterm."

        ElseIf a = "91" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "136" And b = "English" Then
            Lines(0) = "136-Jeevan Vishwas"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This is anEndowment Assurance plan designed for the benefit "
            Lines(4) = "of handicapped dependants."
            Lines(5) = "*  Premiumsare payable quarterly, half-yearly or yearly throughout "
            Lines(6) = "the term of the policyor till the earlier death."
            Lines(7) = "*  On surviving till the end of theterm of the policy or earlier death, "
            Lines(8) = "Sum Assured together with the GuaranteedAdditions and Loyalty"
            Lines(9) = " Additions, if any, become payable."
            Lines(10) = "*  These are theoptional benefits that can be added to your basic"
            ' Slot 11 holds a doubled space inside the text, kept as typed. Like the other blocks
            ' that fill all 15 slots, this one has no blank slot that could absorb a longer wrap.
            Lines(11) = " plan for extraprotection/option.  An additional  premiumis required "
            Lines(12) = "to be paid for these benefits."
            Lines(13) = "*  Buying a life insurance contractis a long-term commitment. However,"
            Lines(14) = " surrender value is available under the planon earlier termination of the contract."

        ElseIf a = "136" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "162" And b = "English" Then
            Lines(0) = "162-Jeevan Shree-I"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  This is an Endowment Assurance plan offeringthe choice of many "
            Lines(4) = "convenient premium paying terms. "
            ' The rate "Rs. 50/-" is typed here and again in the blocks for plans 167 and 812.
            ' Each copy is independent, so a change to the rate must be made in every block that
            ' states it.
            Lines(5) = "*  The policy provides for theGuaranteed Additions at the rate of Rs. 50/- "
            Lines(6) = "per thousand Sum Assured for eachcompleted  year for first five years of "
            Lines(7) = "the policy. "
            Lines(8) = "*  The Guaranteed Additions arepayable along with the Basic Sum "
            Lines(9) = "Assured at the time of claim."
            Lines(10) = "*  The policy participates in the profits of the Corporation’s life insurance"
            Lines(11) = "businessfrom the 6th year onwards."
            Lines(12) = "*  The Sum Assured alongwith guaranteed additions and vested bonuses,"
            Lines(13) = " ifany, is payable in a lump sum on death of the life assured during the"
            Lines(14) = " policyterm."

        ElseIf a = "162" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "167" And b = "English" Then
            ' This title ends with a space. So do the titles of plans 168, 812, 43, 164, 93, 806
            ' and 190. Comparing Lines(0) with the same title written without that space finds no
            ' match.
            Lines(0) = "167-Jeevan Pramukh "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Here’s an exclusive policy for people with an exclusive lifestyle. Whether "
            Lines(4) = "you’re a professional, industrialist, estate owner, NRI, film star, or an individual"
            Lines(5) = " successful in your own area of work. "
            Lines(6) = "*  This is an Endowment (limited payment) plan with Guaranteed Addition "
            Lines(7) = "and with wide options to select premium paying terms as follows "
            Lines(8) = "*  Insurance Regulatory & Development Authority (IRDA) requires all life"
            Lines(9) = " insurance companies operating  in India to provide official illustrations to their "
            Lines(10) = "customers. "
            Lines(11) = "*  Premiums are payable yearly, half-yearly, quarterly or monthly, as opted by you,"
            Lines(12) = " throughout the premium paying term or till earlier death."
            Lines(13) = "*  The policy provides for the Guaranteed Additions at the rate of Rs. 50/- per"
            Lines(14) = " thousand Sum Assured for each completed year for first five years of the policy."

        ElseIf a = "167" And b = "Hindi" Then

        End If
        ' Plan 168 writes text into slots 3 through 12 and blanks 13 and 14. Slots 6 and 12 end
        ' with a trailing space, which stays in Lines as written.
        If a = "168" And b = "English" Then
            Lines(0) = "168-Jeevan Anurag "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  LIC’s Jeevan ANURAG is a with profits plan specifically designed to "
            Lines(4) = "take care of the educational needs of children."
            Lines(5) = "*  Payment of 20% of the Basic Sum Assured at the start of every year "
            Lines(6) = "during last 3 policy years before maturity. "
            Lines(7) = "*  Death Benefit Payment of an amount equal to Sum Assured under the"
            Lines(8) = " basic plan immediately on the death of the life assured."
            Lines(9) = "*  Policy Loan is permissible under the policy after it acquires a paid-up"
            Lines(10) = " value but before starting of payment of assured benefits."
            Lines(11) = "*  This policy can be surrendered for cash after the policy is kept in force"
            Lines(12) = " by payment of premiums for at least three years. "
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "168" And b = "Hindi" Then

        End If
        ' Plan 811's text runs to slot 13 and leaves index 14 blank. Slot 11 ends with a trailing
        ' space and slot 12 contains a doubled space, both stored unchanged.
        If a = "811" And b = "English" Then
            Lines(0) = "811-FLEXI PLUS"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  LIC’s Flexi Plus is a unit linked assurance plan, which not only provides"
            Lines(4) = " a lump sum benefit on death but also the maturity benefit irrespective of"
            Lines(5) = " the survival of the Policyholder. "
            Lines(6) = "*   This plan is specially designed for you to provide a very good combination"
            Lines(7) = " of protection and long term savings and also provides you greater flexibility "
            Lines(8) = "to build a better life and realise your dreams."
            Lines(9) = "*  A grace period of 30 days will be allowed for payment of yearly or half-yearly "
            Lines(10) = "or quarterly premiums and 15 days for monthly (ECS) premiums."
            Lines(11) = "*  This charge shall depend upon the Sum at Risk i.e. sum of Sum Assured "
            Lines(12) = "and total amount of all future  premiums payable under the policy as on the "
            Lines(13) = "date of deduction of mortality charge."
            Lines(14) = ""

        ElseIf a = "811" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "812" And b = "English" Then
            Lines(0) = "812-Jeevan Nidhi "
            Lines(1) = ""
            Lines(2) = "Advantages"
            ' The "@" and "/-" characters are literal text. These lines are plain assignments, so
            ' no formatting or substitution is applied to them before they reach Lines.
            Lines(3) = "*   Guaranteed Additions:  Guaranteed Additions @ Rs.50/- per thousand "
            Lines(4) = "Sum assured for each  completed year, for the first five years."
            Lines(5) = "*  Participation in profits:The policy shall participate in profits of the "
            Lines(6) = "Corporation from the 6th year onwards and shall be entitled to receive bonuses"
            Lines(7) = " declared as per the experience of the Corporation."
            Lines(8) = "*  Annuity with return of purchase price on death: The annuity is paid to the life"
            Lines(9) = " assured as long as he/she is alive. "
            Lines(10) = "*  Increasing annuity: The annuity is paid to the life assured as long as he/she"
            Lines(11) = " is alive. The amount of annuity increases every year at a simple rate of 3% per "
            Lines(12) = "annum."
            Lines(13) = "*  Paid-up Value: The policy will acquire paid-up value after at least 3 full"
            Lines(14) = " year’s premiums have been paid."

        ElseIf a = "812" And b = "Hindi" Then

        End If
        If a = "43" And b = "English" Then
            Lines(0) = "43-Temporary Assurance Policy "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  The Two Year Temporary Assurance policy is designed for the insuring "
            Lines(4) = "public who requires risk cover  for a maximum of two years."
            Lines(5) = "*  Under the Two Year Temporary Assurance policy a single premium "
            Lines(6) = "is required to be paid at the outset of  the policy to cover the entire period"
            Lines(7) = " of term."
            Lines(8) = "*  The proposer is required to pay the medical examination fee. The proof"
            Lines(9) = " of age must also accompany the proposal."
            ' Inside a Visual Basic string literal only the double quote needs doubling. The pairs
            ' of apostrophes therefore stay as two characters each, and Lines holds ''Without
            ' Profits'' with two apostrophes on each side.
            Lines(10) = "*  The policy issued will be only under the ''Without Profits'' plan."
            Lines(11) = "*  No loan will be granted against the Two Year Temporary Assurance policy."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "43" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "164" And b = "English" Then
            Lines(0) = "164-Anmol jeevan "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  A grace period of 15 days will be allowed for payment of yearly"
            Lines(4) = " or half-yearly premiums."
            Lines(5) = "*  If death occurs within this period and before the payment of "
            Lines(6) = "the premium then due, the policy will still be valid and the Sum "
            Lines(7) = "Assured paid after deduction of the said premium as also unpaid"
            ' Slot 8 begins with two spaces. A join that adds its own separator puts three spaces
            ' after "unpaid".
            Lines(8) = "  premiums falling due before the next policy anniversary of the Policy."
            Lines(9) = "*  The policy would be issued in multiples of Rs. one lakh for Sum "
            Lines(10) = "Assured above Rs. five lakh."
            Lines(11) = "*  The policy can be back dated within the financial year. No dating"
            Lines(12) = " back interest shall be charged."
            Lines(13) = "*  Payment Of claims No Claims concession will be applicable to "
            Lines(14) = "this Policy."

        ElseIf a = "164" And b = "Hindi" Then

        End If
        If a = "93" And b = "English" Then
            ' The title has two spaces between "New" and "Money" and a trailing space. Any code
            ' that matches titles by their text must reproduce both exactly.
            Lines(0) = "93-New  Money Back Policy "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  These are Money Back type Assurance plans that provide financial"
            Lines(4) = " protection against death throughout the term of plan along with the "
            Lines(5) = "periodic payments on survival at specified durations during the term."
            Lines(6) = "*  Premiums are payable yearly, half-yearly, quarterly, monthly or through"
            Lines(7) = " salary deductions as opted by you throughout the term of the policy, "
            Lines(8) = "or till the earlier death. "
            Lines(9) = "*  This is a with-profit plan and participate in the profits of the Corporation’s"
            Lines(10) = " life insurance business.It gets a share of the profits in the form of bonuses."
            ' This bullet uses "*" followed by one space, while the other bullets in plan 93 use
            ' two. Within one block the prefix width differs.
            Lines(11) = "* Once declared, they form part of the guaranteed benefits of the plan.Final"
            Lines(12) = "(Additional) Bonus may also be payable provided policy has run for certain "
            Lines(13) = "minimum period. "
            Lines(14) = ""

        ElseIf a = "93" And b = "Hindi" Then

        End If
        ' All 15 slots are used here, so there is no spare line for further text.
        If a = "805" And b = "English" Then
            ' Plans 805 and 806 share their wording but differ in the title and in where spaces
            ' fall at breaks. Slot 5 of plan 805 starts with a space, while slot 4 of plan 806
            ' ends with one instead.
            Lines(0) = "805-Bima Account 1"
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Maturity Benefit:  Onthe Life Assured surviving the maturity "
            Lines(4) = "date of the contract, balance in the Policyholder’s Account"
            Lines(5) = " shall be payable."
            Lines(6) = "*  Death Benefit: In case of unfortunatedeath of the Life Assured "
            Lines(7) = "during the policy term, when the cover isin full force, Sum Assured "
            Lines(8) = "along with the balance in Policyholder’s Account shallbe payable."
            Lines(9) = "*  Guaranteedinterest rate shall be applicable on Policyholder’s "
            Lines(10) = "Account and not onthe gross premium paid by the Policyholder."
            Lines(11) = "*  During therevival period Policyholder’s Account will earn "
            Lines(12) = "guaranteed interest rate of 5%p.a. On revival of policy, the guaranteed"
            ' Slot 13 starts with four spaces, so this line appears indented compared with its
            ' neighbours when Lines is shown as written.
            Lines(13) = "    rate of interest on Policyholder’sAccount will again be 6% p.a. from"
            Lines(14) = " the date of revival."

        ElseIf a = "805" And b = "Hindi" Then

        End If
        If a = "806" And b = "English" Then
            Lines(0) = "806-Bima Account 2 "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Maturity Benefit:  Onthe Life Assured surviving the maturity "
            Lines(4) = "date of the contract, balance in the Policyholder’s Account "
            Lines(5) = "shall be payable."
            Lines(6) = "*  Death Benefit: In case of unfortunatedeath of the Life Assured "
            Lines(7) = "during the policy term, when the cover isin full force, Sum Assured"
            Lines(8) = " along with the balance in Policyholder’s Account shallbe payable."
            Lines(9) = "*  Guaranteedinterest rate shall be applicable on Policyholder’s "
            Lines(10) = "Account and not onthe gross premium paid by the Policyholder."
            ' In plan 806, slot 11 ends with "guaranteed", the word that begins slot 12 in plan
            ' 805. The two blocks break this sentence at different words, so their slots 11 and 12
            ' hold different strings.
            Lines(11) = "*  During therevival period Policyholder’s Account will earn guaranteed"
            Lines(12) = " interest rate of 5%p.a. On revival of policy, the guaranteed"
            Lines(13) = "    rate of interest on Policyholder’sAccount will again be 6% p.a. "
            Lines(14) = "from the date of revival."


        ElseIf a = "806" And b = "Hindi" Then

        End If
        ' Plan 190 is the last test in the method, and control leaves the Sub after it with
        ' whatever Lines then holds. With a = "190" and b = "Hindi", the ElseIf below is taken and
        ' assigns nothing. The words "GRACE PERIOD" are stored in capitals exactly as typed.
        If a = "190" And b = "English" Then
            Lines(0) = "190-Amulya Jeevan-I "
            Lines(1) = ""
            Lines(2) = "Advantages"
            Lines(3) = "*  Death Benefit: In case of unfortunate death of the LifeAssured "
            Lines(4) = "during the term of the policy,  Sum Assured is payable, provided"
            Lines(5) = " thepolicy is kept in force."
            Lines(6) = "*  GRACE PERIOD: A graceperiod of 15 days will be allowed for "
            Lines(7) = "payment of yearly or half-yearlypremiums."
            Lines(8) = "*  MODE OF PAYMENT OF PREMIUMS  Premiums may be paid "
            Lines(9) = "Yearly, Half-yearly or by SinglePremium mode."
            Lines(10) = "*  GRACE PERIOD: A grace period of 15 days will be allowed for"
            Lines(11) = " payment of yearly or half-yearly premiums."
            Lines(12) = ""
            Lines(13) = ""
            Lines(14) = ""

        ElseIf a = "190" And b = "Hindi" Then

        End If
    End Sub

End Class
