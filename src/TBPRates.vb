''' <summary>
''' Looks up rate values from tables read by ReadTextFile, selecting the table by an age, a term and
''' a plan passed in as numbers. dgetTBP, ddgetTBP and dgetSTBP pass straight through to
''' ReadTextFile.TBP or ReadTextFile.xSTBP. Every other function calls ReadTextFile.SDTBP with a
''' table key string fixed inside that function, so a caller picks the table by picking the
''' function. Each numeric argument is turned into text with Convert.ToString before the call. None
''' of the functions keep state or catch errors, so they can be called in any order and whatever
''' ReadTextFile returns or throws reaches the caller unchanged.
''' </summary>
Public Class TBPRates

    ''' <summary>
    ''' The plan is a Double, and Convert.ToString(Double) formats it with the current culture. A
    ''' plan of 12.5 becomes "12.5" where the period is the decimal separator but "12,5" where the
    ''' comma is. A whole value such as 3.0 becomes "3" with no decimal part. The text handed to
    ''' ReadTextFile therefore depends on the machine's culture and on how the value prints, not
    ''' only on the number.
    ''' </summary>
    Public Shared Function dgetTBP(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The arguments go out as plan, age, term, not in parameter order. Callers give age, term,
        ' plan, and this line reorders them.
        Return ReadTextFile.TBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm))
    End Function
    ''' <summary>
    ''' Its body is the same as dgetTBP's, so both return the same value for the same inputs.
    ''' Editing one leaves the other as it is.
    ''' </summary>
    Public Shared Function ddgetTBP(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Return ReadTextFile.TBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm))
    End Function

    ''' <summary>
    ''' Takes the same inputs and converts them the same way as dgetTBP, but reads through
    ''' ReadTextFile.xSTBP instead of ReadTextFile.TBP.
    ''' </summary>
    Public Shared Function dgetSTBP(xAge As Integer, xTerm As Integer, xPlan As Double) As Double

        ' xAge and xTerm are both Integer, so a call site that swaps them still compiles and
        ' quietly looks up age and term the other way round.
        Return ReadTextFile.xSTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm))
    End Function

    '========================================================================
    '========================= Single ===================================

    '---------------------------------- Pism Table Single Selection -------------------------
    Public Shared Function dgetSDTBPTZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' Sets the pattern for all single-selection functions below. Each one fixes a key string,
        ' converts plan, age and term to text, passes the key to ReadTextFile.SDTBP as the fourth
        ' argument, and returns the result. The functions differ only in that key.
        Dim sResult As Double = 0
        ' The key is a plain string literal, so the compiler doesn't check it. It must match the
        ' name ReadTextFile.SDTBP works with exactly.
        Dim SinglePlan As String = "TbpTZ"

        ' Integers convert without padding or grouping: an age of 45 becomes "45" and a term of 5
        ' becomes "5". No range check happens here, so a negative age goes out as "-1".
        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        ' sResult is always assigned from SDTBP before this return. The initial 0 never reaches
        ' the caller, even when the lookup fails, because a failure is an exception and not a
        ' return.
        Return sResult
    End Function
    Public Shared Function dgetSDTBPTO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        ' This is the same as dgetSDTBPTZ apart from the key. Every function in this group uses a
        ' key beginning with "TbpT".
        Dim SinglePlan As String = "TbpTO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPTT(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTT"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' The part of the function name after dgetSDTBP always matches the part of the key after
    ''' "Tbp": dgetSDTBPTTh uses "TbpTTh". A new function should follow that rule so its key can be
    ''' found from its name.
    ''' </summary>
    Public Shared Function dgetSDTBPTTh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTTh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPTF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' Second parts longer than one letter, like Fi, Th and Se, are part of the key as written.
    ''' "TbpTFi" and "TbpTF" name different tables.
    ''' </summary>
    Public Shared Function dgetSDTBPTFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPTS(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTS"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPTSe(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTSe"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPTE(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTE"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' This closes the T group. It has ten keys, one for each second part Z, O, T, Th, F, Fi, S,
    ''' Se, E, N, and the F, Fi, S and Se groups use the same ten.
    ''' </summary>
    Public Shared Function dgetSDTBPTN(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpTN"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ' F

    Public Shared Function dgetSDTBPFZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The F group starts here with the same ten second parts, each under the prefix "TbpF".
        Dim sResult As Double = 0
        ' Unlike the other functions, this one has no blank line before the call. The behavior is
        ' the same.
        Dim SinglePlan As String = "TbpFZ"
        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPFO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFT(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFT"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFTh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFTh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' "TbpFFi" (first part F, second part Fi) and "TbpFiF" (first part Fi, second part F) are
    ''' different keys. Mixing them up still compiles and reads a different table without any error
    ''' here.
    ''' </summary>
    Public Shared Function dgetSDTBPFFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFS(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFS"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPFSe(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFSe"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPFE(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFE"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' This closes the F group and ends on the second part N, like the T and Fi groups.
    ''' </summary>
    Public Shared Function dgetSDTBPFN(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFN"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ' FI

    Public Shared Function dgetSDTBPFiZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The Fi group uses the prefix "TbpFi". Keys here are one letter longer than those in the
        ' F group, so "TbpFiZ" and "TbpFZ" do not collide.
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiZ"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPFiO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFiT(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiT"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPFiTh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiTh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFiF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' The first and second parts are both Fi here, which gives "TbpFiFi".
    ''' </summary>
    Public Shared Function dgetSDTBPFiFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFiS(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiS"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFiSe(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiSe"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPFiE(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiE"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' This is the last function before the ANB block. The block above has 30 functions: T, F and
    ''' Fi groups of ten each.
    ''' </summary>
    Public Shared Function dgetSDTBPFiN(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpFiN"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    '---------------------------------- End of Pism Table Single Selection -------------------------


    '---------------------------------- ANB Table Single Selection -------------------------
    Public Shared Function dgetSDTBPSZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The ANB block calls the same ReadTextFile.SDTBP with the same argument order. Only the
        ' keys differ, starting with the S group under the prefix "TbpS".
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSZ"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPST(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpST"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSTh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSTh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' "TbpSS" and "TbpSSe" below differ only by the trailing "e", so a one-letter slip selects the
    ''' neighboring table.
    ''' </summary>
    Public Shared Function dgetSDTBPSS(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSS"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSSe(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSSe"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSE(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSE"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' This closes the S group with the tenth second part, N.
    ''' </summary>
    Public Shared Function dgetSDTBPSN(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSN"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ' SE

    Public Shared Function dgetSDTBPSeZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The Se group uses the prefix "TbpSe" and the same ten second parts as the S group.
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeZ"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSeO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSeT(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeT"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSeTh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeTh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSeF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPSeFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSeS(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeS"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' The first and second parts are both Se here, which gives "TbpSeSe". Compare "TbpSSe" and
    ''' "TbpSeS" above.
    ''' </summary>
    Public Shared Function dgetSDTBPSeSe(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeSe"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPSeE(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeE"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    ''' <summary>
    ''' This closes the Se group, the last group in the file that has all ten second parts.
    ''' </summary>
    Public Shared Function dgetSDTBPSeN(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpSeN"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ' E


    Public Shared Function dgetSDTBPEZ(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        ' The E group has only six functions, with second parts Z, O, T, Th, F and Fi. No function
        ' here uses a key such as "TbpES" or "TbpEN".
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpEZ"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPEO(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpEO"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    Public Shared Function dgetSDTBPET(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpET"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function
    Public Shared Function dgetSDTBPETh(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpETh"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' This has the same shape as every other single-selection function: only the "TbpEF" key sets
    ''' it apart.
    ''' </summary>
    Public Shared Function dgetSDTBPEF(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpEF"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        Return sResult
    End Function

    ''' <summary>
    ''' This is the last single-selection function. The ANB block has 26 of them (S 10, Se 10, E 6),
    ''' and the class has 56 in all. A new table means a new function with its own key in the same
    ''' form.
    ''' </summary>
    Public Shared Function dgetSDTBPEFi(xAge As Integer, xTerm As Integer, xPlan As Double) As Double
        Dim sResult As Double = 0
        Dim SinglePlan As String = "TbpEFi"

        sResult = ReadTextFile.SDTBP(Convert.ToString(xPlan), Convert.ToString(xAge), Convert.ToString(xTerm), SinglePlan)
        ' The same value goes back whether or not the caller expected a table in the E group,
        ' because this function has no check on age, term or plan.
        Return sResult
    End Function
    '---------------------------------- End of ANB Table Single Selection -------------------------
End Class
