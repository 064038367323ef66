-- PerfectNDB.mdb: the tables of the program's Jet database, laid as an SQLite file (the OleDb stand-in,
-- stubs/OleDb*.vb, opens it). Made from the program's own statements. Text compares without regard to
-- case (COLLATE NOCASE), as in Jet; dates are dd/MM/yyyy text, as the program writes them.

CREATE TABLE "802Allocation" (
    Sng REAL,
    Reg1 REAL,
    Reg25 REAL,
    RegSub REAL
);
CREATE TABLE AccuontEntry (
    AccName TEXT COLLATE NOCASE,
    Cid TEXT COLLATE NOCASE
);
CREATE TABLE AgeExtraRates (
    age INTEGER,
    ExtraPrm REAL,
    "plan" INTEGER,
    polterm INTEGER
);
CREATE TABLE AgencyMaster (
    AgencyCode TEXT COLLATE NOCASE,
    AgencyMF TEXT COLLATE NOCASE,
    AgencyNameTitle TEXT COLLATE NOCASE,
    AgencyReligion TEXT COLLATE NOCASE,
    AgencyName TEXT COLLATE NOCASE,
    AgencyAdd01 TEXT COLLATE NOCASE,
    AgencyStreetCol TEXT COLLATE NOCASE,
    AgencyCity TEXT COLLATE NOCASE,
    AgencyPinCode TEXT COLLATE NOCASE,
    AgencyMobileNumber TEXT COLLATE NOCASE,
    AgencyLandlIneNumber TEXT COLLATE NOCASE,
    AgencyEmailId TEXT COLLATE NOCASE,
    agtdob TEXT COLLATE NOCASE,
    AgencyFaxNumber TEXT COLLATE NOCASE,
    AgencyMU TEXT COLLATE NOCASE,
    AgencySerial INTEGER PRIMARY KEY AUTOINCREMENT,
    deviceid TEXT COLLATE NOCASE,
    idamId TEXT COLLATE NOCASE,
    mobmpin TEXT COLLATE NOCASE,
    mpin TEXT COLLATE NOCASE,
    ukeynew TEXT COLLATE NOCASE
);
CREATE TABLE AgentProfile (
    Agencyshortname TEXT COLLATE NOCASE,
    AgentID TEXT COLLATE NOCASE,
    AgntAddLine1 TEXT COLLATE NOCASE,
    AgntAddLine2 TEXT COLLATE NOCASE,
    AgntAddLine3 TEXT COLLATE NOCASE,
    AgntAddPin TEXT COLLATE NOCASE,
    AgntEmail TEXT COLLATE NOCASE,
    AgntFirstName TEXT COLLATE NOCASE,
    AgntlastName TEXT COLLATE NOCASE,
    AgntMiddleName TEXT COLLATE NOCASE,
    AgntMobilNo TEXT COLLATE NOCASE,
    AgntPhNo TEXT COLLATE NOCASE,
    AgntPhNo2 TEXT COLLATE NOCASE,
    AgntPhNo3 TEXT COLLATE NOCASE,
    BranchManager TEXT COLLATE NOCASE,
    ChairMan TEXT COLLATE NOCASE,
    DistinguishedClub TEXT COLLATE NOCASE,
    DivisionalManager TEXT COLLATE NOCASE,
    lic TEXT COLLATE NOCASE,
    LIRT TEXT COLLATE NOCASE,
    MDRT TEXT COLLATE NOCASE,
    MDRT_new1 TEXT COLLATE NOCASE,
    MDRT_new2 TEXT COLLATE NOCASE,
    Username TEXT COLLATE NOCASE,
    website TEXT COLLATE NOCASE,
    ZonalManager TEXT COLLATE NOCASE
);
CREATE TABLE arogyacharttablesummary (
    ararc REAL,
    ardcsb TEXT COLLATE NOCASE,
    arhcb TEXT COLLATE NOCASE,
    armsb TEXT COLLATE NOCASE,
    arnrc REAL,
    arosb TEXT COLLATE NOCASE,
    arrelation TEXT COLLATE NOCASE,
    artotalsurgerycover REAL,
    aryear INTEGER
);
CREATE TABLE BackDate (
    BDInt REAL,
    BDLean REAL,
    BDMin REAL,
    pflag TEXT COLLATE NOCASE,
    "plan" INTEGER
);
CREATE TABLE Bank_Transaction (
    Acno TEXT COLLATE NOCASE,
    Cname TEXT COLLATE NOCASE,
    Bname TEXT COLLATE NOCASE,
    Ttype TEXT COLLATE NOCASE,
    Datet TEXT COLLATE NOCASE,
    cheqno TEXT COLLATE NOCASE,
    Cheqparty TEXT COLLATE NOCASE,
    Cheqdetail TEXT COLLATE NOCASE,
    Tremark TEXT COLLATE NOCASE
);
CREATE TABLE BenefitSheetForDependentin114 (
    csrno INTEGER,
    psrno1 TEXT COLLATE NOCASE,
    psrno2 TEXT COLLATE NOCASE,
    customernametitle TEXT COLLATE NOCASE,
    customername TEXT COLLATE NOCASE,
    dependentnametitle TEXT COLLATE NOCASE,
    dependentname TEXT COLLATE NOCASE,
    xyear INTEGER,
    customerage INTEGER,
    dependentage INTEGER,
    lumpsumpayment REAL,
    monthlypensionamount REAL
);
CREATE TABLE Bonus_sach_rates2007 (
    BonusRate REAL,
    maxpolterm INTEGER,
    minpolterm INTEGER,
    "plan" TEXT COLLATE NOCASE
);
CREATE TABLE bonusrates01 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    SAfrom REAL,
    SAto REAL
);
CREATE TABLE bonusrates02 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    poltermfrom INTEGER,
    poltermto INTEGER,
    SAfrom REAL,
    SAto REAL
);
CREATE TABLE bonusrates03 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    poltermfrom INTEGER,
    poltermto INTEGER,
    safrom REAL,
    sato REAL
);
CREATE TABLE bonusrates04 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    poltermfrom INTEGER,
    poltermto INTEGER
);
CREATE TABLE bonusrates05 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    poltermfrom INTEGER,
    poltermto INTEGER
);
CREATE TABLE bonusrates06 (
    Bonusamount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    pptfrom INTEGER,
    pptto INTEGER
);
CREATE TABLE bonusrates09 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    pptfr INTEGER,
    pptto INTEGER
);
CREATE TABLE bonusrates10 (
    apfr INTEGER,
    apto INTEGER,
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER
);
CREATE TABLE bonusrates133 (
    BonusAmount REAL,
    commmonth TEXT COLLATE NOCASE,
    Commyear INTEGER,
    poltermfrom INTEGER,
    poltermto INTEGER
);
CREATE TABLE BranchMaster (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    BranchCompanyName TEXT COLLATE NOCASE,
    BranchCode TEXT COLLATE NOCASE,
    BranchName TEXT COLLATE NOCASE,
    BranchManagerNametitle TEXT COLLATE NOCASE,
    BranchManagerName TEXT COLLATE NOCASE,
    BranchManagerDesignation TEXT COLLATE NOCASE,
    BranchAdd01 TEXT COLLATE NOCASE,
    BranchStreetCol TEXT COLLATE NOCASE,
    BranchCity TEXT COLLATE NOCASE,
    BranchPinCode TEXT COLLATE NOCASE,
    BranchMobileNumber TEXT COLLATE NOCASE,
    BranchLandlineNumber TEXT COLLATE NOCASE,
    BranchEmailid TEXT COLLATE NOCASE,
    BranchFaxNumber TEXT COLLATE NOCASE
);
CREATE TABLE brokenperiodinterest (
    bpi REAL,
    months INTEGER
);
CREATE TABLE CashFlowSheet (
    xpsr1 TEXT COLLATE NOCASE,
    xpsr2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xAge INTEGER,
    xYear INTEGER,
    xSA REAL,
    xsaMultiplier REAL,
    xbonusRate REAL,
    xBonusAmount REAL,
    xFABrate REAL,
    xFABamount REAL,
    xlaRate REAL,
    xlaAmount REAL,
    xaccsa REAL,
    xtrsa REAL,
    xcirsa REAL,
    xMode TEXT COLLATE NOCASE,
    xModalPremium REAL,
    xAnnualisedPremium REAL,
    xTaxSaved REAL,
    xannualisedpremiumPT REAL,
    xSVamount REAL,
    xLoanamount REAL,
    xSBMatamount REAL,
    xNaturalRiskCover REAL,
    xAccidentRiskCover REAL,
    xpolterm INTEGER,
    xprmterm INTEGER,
    xplancode TEXT COLLATE NOCASE
);
CREATE TABLE cashflowsheetSUMMARY (
    xYear INTEGER,
    xAge INTEGER,
    xNaturalRiskCover REAL,
    xAccidentRiskCover REAL,
    xAnnualisedPremium REAL,
    xTaxSaved REAL,
    xAnnualisedPremiumPT REAL,
    xSVamount REAL,
    xLoanAmount REAL,
    xSBMatAmount REAL
);
CREATE TABLE cashflowsheetTOTALS (
    xpsr1 TEXT COLLATE NOCASE,
    xpsr2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xannualisedpremium REAL,
    xtaxsaved REAL,
    xannualisedpremiumPT REAL,
    xsbmatamount REAL,
    xminNRC REAL,
    xMAxNRC REAL,
    xminARC REAL,
    xMaxARC REAL
);
CREATE TABLE CashFlowSheetULIP (
    xpsr1 TEXT COLLATE NOCASE,
    xpsr2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xAge INTEGER,
    xYear INTEGER,
    xSA REAL,
    xsaMultiplier REAL,
    xbonusRate REAL,
    xBonusAmount REAL,
    xFABrate REAL,
    xFABamount REAL,
    xlaRate REAL,
    xlaAmount REAL,
    xaccsa REAL,
    xtrsa REAL,
    xcirsa REAL,
    xMode TEXT COLLATE NOCASE,
    xModalPremium REAL,
    xAnnualisedPremium REAL,
    xSVamount REAL,
    xLoanamount REAL,
    xSBMatamount REAL,
    xNaturalRiskCover REAL,
    xAccidentRiskCover REAL,
    xpolterm INTEGER,
    xprmterm INTEGER,
    xplancode INTEGER,
    xOpeningBalance REAL,
    xPremiumInput REAL,
    xAllocationChargeRate REAL,
    xAllocationCharge REAL,
    xMortalitySA REAL,
    xMortalityChargeRate REAL,
    xMortalityCharge REAL,
    xAccBenSA REAL,
    xAccBenChargeRate REAL,
    xAccBenCharge REAL,
    xCIRBenSA REAL,
    xCIRbenChargeRate REAL,
    xCIRBenCharge REAL,
    xPolAdminCharge REAL,
    xFundleftpostcharges REAL,
    xFundType TEXT COLLATE NOCASE,
    xFundGrowthRate REAL,
    xFundValueAfterGrowth REAL,
    xfmcrate REAL,
    xfmCharge REAL,
    xFundValueAfterCharge REAL,
    xWithdrawalAmount REAL,
    xNetFundValueEOY REAL
);
-- only emptied by the program; no column of it is named in the code
CREATE TABLE CashFlowSheetVARLIFE (
    id INTEGER
);
CREATE TABLE cashoptions (
    age INTEGER,
    CashOption INTEGER,
    planno INTEGER,
    term INTEGER
);
-- only emptied by the program; no column of it is named in the code
CREATE TABLE ChangeAddressLetter (
    id INTEGER
);
CREATE TABLE CIrates (
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE CIrates193 (
    CIRage INTEGER,
    CIRrate REAL
);
CREATE TABLE Cirrate178 (
    accumulationperiod INTEGER,
    age INTEGER,
    premterm INTEGER,
    Rate REAL
);
CREATE TABLE CIRRates162 (
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE CIRRates168 (
    age INTEGER,
    premterm INTEGER,
    rate REAL,
    term INTEGER
);
CREATE TABLE ClosedPolicy (
    PolicyHolderName TEXT COLLATE NOCASE,
    Types TEXT COLLATE NOCASE
);
CREATE TABLE combocontrolandPresentationLinker (
    ComboSerialNumber INTEGER,
    PSRNo1 TEXT COLLATE NOCASE,
    PSRNo2 TEXT COLLATE NOCASE,
    csrno INTEGER
);
CREATE TABLE Combocontrolserialnumbertable (
    comboserialNumber INTEGER,
    combousestatus TEXT COLLATE NOCASE
);
CREATE TABLE CompanyNames (
    CompanyName TEXT COLLATE NOCASE
);
CREATE TABLE CustomerMaster (
    CustomerFamilyCode TEXT COLLATE NOCASE,
    CustomerMF TEXT COLLATE NOCASE,
    CustomerNameTitle TEXT COLLATE NOCASE,
    CustomerReligion TEXT COLLATE NOCASE,
    CustomerName TEXT COLLATE NOCASE,
    CustomerAdd01 TEXT COLLATE NOCASE,
    CustomerStreetCol TEXT COLLATE NOCASE,
    CustomerCity TEXT COLLATE NOCASE,
    CustomerPinCode TEXT COLLATE NOCASE,
    CustomerMobileNumber TEXT COLLATE NOCASE,
    CustomerLandLineNumber TEXT COLLATE NOCASE,
    CustomerEmailid TEXT COLLATE NOCASE,
    CustomerFaxNumber TEXT COLLATE NOCASE,
    CustomerMU TEXT COLLATE NOCASE,
    CustomerMarriagedate TEXT COLLATE NOCASE,
    CustomerDOB TEXT COLLATE NOCASE,
    CustomerCode INTEGER PRIMARY KEY AUTOINCREMENT,
    Field1 TEXT COLLATE NOCASE,
    Field16 INTEGER
);
CREATE TABLE CustomerMasterExtended (
    customercode INTEGER,
    customerfamilycode INTEGER,
    nametitle TEXT COLLATE NOCASE,
    name TEXT COLLATE NOCASE,
    Occupation TEXT COLLATE NOCASE,
    desig TEXT COLLATE NOCASE,
    income TEXT COLLATE NOCASE,
    employer TEXT COLLATE NOCASE,
    lengthser TEXT COLLATE NOCASE,
    eduquali TEXT COLLATE NOCASE,
    markidentification TEXT COLLATE NOCASE,
    height TEXT COLLATE NOCASE,
    weight TEXT COLLATE NOCASE,
    placebirth TEXT COLLATE NOCASE,
    Fname TEXT COLLATE NOCASE,
    bloodgroup TEXT COLLATE NOCASE,
    BP TEXT COLLATE NOCASE,
    pulserate TEXT COLLATE NOCASE,
    teethcount TEXT COLLATE NOCASE,
    abdomen TEXT COLLATE NOCASE,
    chestAE TEXT COLLATE NOCASE,
    chestAI TEXT COLLATE NOCASE,
    visionLeft TEXT COLLATE NOCASE,
    visionRight TEXT COLLATE NOCASE,
    HealthDate TEXT COLLATE NOCASE,
    remarks TEXT COLLATE NOCASE
);
CREATE TABLE CustomerMasterTemp (
    CustomerCode INTEGER
);
CREATE TABLE customernameandaddress (
    CSRadd TEXT COLLATE NOCASE,
    CSRdobDD INTEGER,
    CSRdobMM INTEGER,
    CSRdobYYYY INTEGER,
    CSRemailid TEXT COLLATE NOCASE,
    CSRfamilycode TEXT COLLATE NOCASE,
    CSRfamilyRelation TEXT COLLATE NOCASE,
    CSRMobileno TEXT COLLATE NOCASE,
    CSRName TEXT COLLATE NOCASE,
    CSRNameTitle TEXT COLLATE NOCASE,
    CSRno INTEGER,
    xcsrno INTEGER
);
CREATE TABLE DABRates162 (
    ppt INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE DABRates168 (
    ppt INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE DatingBackIntTable (
    BDIrate REAL,
    LeanMonthsWaiver TEXT COLLATE NOCASE,
    mode TEXT COLLATE NOCASE,
    NormalNoInterestMonths INTEGER,
    plancode TEXT COLLATE NOCASE
);
CREATE TABLE DBIrates (
    dbirate REAL,
    plancode INTEGER
);
CREATE TABLE Diary (
    xdate TEXT COLLATE NOCASE,
    xtime TEXT COLLATE NOCASE,
    xname TEXT COLLATE NOCASE,
    xtel TEXT COLLATE NOCASE,
    xpurpose TEXT COLLATE NOCASE,
    xminutes TEXT COLLATE NOCASE,
    xStatus TEXT COLLATE NOCASE,
    xdateN TEXT COLLATE NOCASE,
    xtimeN TEXT COLLATE NOCASE,
    xid INTEGER PRIMARY KEY AUTOINCREMENT
);
CREATE TABLE EarlierPolicies (
    xnametitle TEXT COLLATE NOCASE,
    xname TEXT COLLATE NOCASE,
    xDOB TEXT COLLATE NOCASE,
    xPlanCode TEXT COLLATE NOCASE,
    xPolterm INTEGER,
    xPPT INTEGER,
    xBaseSA REAL,
    xAccSA REAL,
    Xtrsa REAL,
    xCIRSA REAL,
    Xcsrno INTEGER,
    xnumber INTEGER PRIMARY KEY AUTOINCREMENT
);
CREATE TABLE FAB_sach_2007 (
    FAB REAL,
    polterm INTEGER,
    safrom REAL,
    sato REAL
);
CREATE TABLE FABJeevanSurabhi (
    FAB REAL,
    safrom REAL,
    sato REAL,
    term INTEGER
);
CREATE TABLE FABMoneyBack (
    FAB REAL,
    safrom REAL,
    sato REAL,
    term INTEGER
);
CREATE TABLE FamilyHistoryMaster (
    CustomerCode TEXT COLLATE NOCASE
);
CREATE TABLE FamilyMaster (
    FamilyMF TEXT COLLATE NOCASE,
    FamilyNameTitle TEXT COLLATE NOCASE,
    FamilyMU TEXT COLLATE NOCASE,
    FamilyName TEXT COLLATE NOCASE,
    FamilyAdd01 TEXT COLLATE NOCASE,
    FamilyStreetCol TEXT COLLATE NOCASE,
    FamilyCity TEXT COLLATE NOCASE,
    FamilyPinCode TEXT COLLATE NOCASE,
    FamilyMobileNumber TEXT COLLATE NOCASE,
    FamilyLandLineNumber TEXT COLLATE NOCASE,
    FamilyEmailId TEXT COLLATE NOCASE,
    FamilyFaxNumber TEXT COLLATE NOCASE,
    FamilyCode INTEGER PRIMARY KEY AUTOINCREMENT
);
CREATE TABLE finalcashflowcombined (
    faccsa REAL,
    facr REAL,
    fage INTEGER,
    floanvalue REAL,
    fmaturitysb REAL,
    fncr REAL,
    FNetPrm REAL,
    Fnetreceipt REAL,
    fprm REAL,
    fsa REAL,
    fsv REAL,
    FTaxSaved REAL
);
CREATE TABLE Futurecommission (
    calyear INTEGER,
    ap REAL,
    fyc REAL,
    syc REAL,
    SubYC REAL,
    polcount INTEGER
);
CREATE TABLE Futurecommsummary (
    calyear INTEGER,
    ap REAL,
    fyc REAL,
    syc REAL,
    subyc REAL,
    totalreceipts REAL,
    Totalpolcount INTEGER
);
CREATE TABLE gmrate808 (
    age INTEGER,
    gMrate REAL
);
CREATE TABLE graphtable (
    RecordTitle TEXT COLLATE NOCASE,
    RecordTitleValue REAL
);
CREATE TABLE Gscashflowtable (
    GS1titlename TEXT COLLATE NOCASE,
    GS1name TEXT COLLATE NOCASE,
    GS1DOB TEXT COLLATE NOCASE,
    GS1age TEXT COLLATE NOCASE,
    GS1Planyears TEXT COLLATE NOCASE,
    GS1CashFlowBeginAge TEXT COLLATE NOCASE,
    gs1plancode TEXT COLLATE NOCASE,
    gs1polterm TEXT COLLATE NOCASE,
    gs1ppt TEXT COLLATE NOCASE,
    gs1sa TEXT COLLATE NOCASE,
    gs1accsa TEXT COLLATE NOCASE,
    gs1trsa TEXT COLLATE NOCASE,
    GS1NRC TEXT COLLATE NOCASE,
    GS1ARC TEXT COLLATE NOCASE,
    GS1YLYPrm TEXT COLLATE NOCASE,
    gs1TaxSaved TEXT COLLATE NOCASE,
    GS1Netoutgo TEXT COLLATE NOCASE,
    gs1matyear TEXT COLLATE NOCASE,
    GS1MatAmt TEXT COLLATE NOCASE,
    gs1cashoptionyear TEXT COLLATE NOCASE,
    GS1CashOptionAmount TEXT COLLATE NOCASE,
    gs1dateofquot TEXT COLLATE NOCASE
);
CREATE TABLE GScashflowtablesummary (
    GS1Age TEXT COLLATE NOCASE,
    GS1PlanYears TEXT COLLATE NOCASE,
    gs1nrc TEXT COLLATE NOCASE,
    gs1arc TEXT COLLATE NOCASE,
    GS1YLYPrm TEXT COLLATE NOCASE,
    GS1TaxSaved TEXT COLLATE NOCASE,
    GS1NetOutgo TEXT COLLATE NOCASE,
    GS1MatAmt TEXT COLLATE NOCASE,
    GS1cashOptionAmount TEXT COLLATE NOCASE,
    GS1DateofQuot TEXT COLLATE NOCASE
);
CREATE TABLE HPP902HealthBenefitsTableMerged (
    csrno INTEGER,
    memberyear INTEGER,
    memberidbamount REAL,
    membermsbamount REAL,
    memberidbpremium REAL,
    membermsbpremium REAL,
    totalpremium REAL
);
CREATE TABLE inputtoPresentation (
    AccHlyPremium REAL,
    AccMlyECSPremium REAL,
    AccMlyORDPremium REAL,
    AccQlyPremium REAL,
    AccSinglePremium REAL,
    AccSumAssured REAL,
    AccYlyPremium REAL,
    AgeExtraHlyAmount REAL,
    AgeExtraMlyAmount REAL,
    ageExtraMlyECSamount REAL,
    AgeExtraQlyAmount REAL,
    AgeExtraRate REAL,
    AgeExtraYlyAmount REAL,
    BaseHlyPremium REAL,
    BaseMlyECSPremium REAL,
    BaseMlyORDPremium REAL,
    BaseQlyPremium REAL,
    BaseSinglePremium REAL,
    BaseSumAssured REAL,
    BaseYlyPremium REAL,
    Beneficiary TEXT COLLATE NOCASE,
    CHLDPWBHlyPremium REAL,
    CHLDPWBMlyECSPremium REAL,
    CHLDPWBMlyORDPremium REAL,
    CHLDPWBQlyPremium REAL,
    CHLDPWBYlyPremium REAL,
    CIRHlyPremium REAL,
    CIRMlyECSPremium REAL,
    CIRMlyORDPremium REAL,
    CIRPWBHlyPremium REAL,
    CIRPWBMlyECSPremium REAL,
    CIRPWBMlyORDPremium REAL,
    CIRPWBQlyPremium REAL,
    cirPWBYlyPremium REAL,
    CIRQlyPremium REAL,
    CIRSinglePremium REAL,
    CIRSumAssured REAL,
    CIRYlyPremium REAL,
    CSRNo INTEGER,
    DateOFPresentation TEXT COLLATE NOCASE,
    DBInterestAmount REAL,
    DOB TEXT COLLATE NOCASE,
    DOC TEXT COLLATE NOCASE,
    EntryAge INTEGER,
    FABincludedBIT TEXT COLLATE NOCASE,
    Goal TEXT COLLATE NOCASE,
    IRR TEXT COLLATE NOCASE,
    Name TEXT COLLATE NOCASE,
    NameTitle TEXT COLLATE NOCASE,
    PensionAmount REAL,
    PensionMode TEXT COLLATE NOCASE,
    PensionPurchasePrice REAL,
    PensionType TEXT COLLATE NOCASE,
    Plancode TEXT COLLATE NOCASE,
    PolicyTerm INTEGER,
    Polterm INTEGER,
    PremiumMode TEXT COLLATE NOCASE,
    PremiumTerm INTEGER,
    PremiumyTerm INTEGER,
    ProjectedBonusRate REAL,
    ProjectedFAB REAL,
    ProjectedLA REAL,
    PSRNo1 TEXT COLLATE NOCASE,
    PSRNo2 TEXT COLLATE NOCASE,
    SecondLAAge INTEGER,
    SecondLADOB TEXT COLLATE NOCASE,
    SecondLAName TEXT COLLATE NOCASE,
    SecondLANameTitle TEXT COLLATE NOCASE,
    SettlementOptionNumber TEXT COLLATE NOCASE,
    STHlyPremium REAL,
    STMlyECSPremium REAL,
    STMlyORDPremium REAL,
    STQlyPremium REAL,
    STSinglePremium REAL,
    STYlyPremium REAL,
    SubsequentPremium REAL,
    TermSumAssured REAL,
    TRHlyPremium REAL,
    TRMlyECSPremium REAL,
    TRMlyORDPremium REAL,
    TRQlyPremium REAL,
    TrSinglePremium REAL,
    TRYlyPremium REAL,
    ULIPfundTYPE TEXT COLLATE NOCASE,
    W1ageF INTEGER,
    W1ageT INTEGER,
    W1Amount REAL,
    W2ageF INTEGER,
    W2ageT INTEGER,
    W2Amount REAL,
    W3ageF INTEGER,
    W3ageT INTEGER,
    W3Amount REAL,
    xcsrno INTEGER
);
CREATE TABLE inputtoXML (
    combineddatafield TEXT COLLATE NOCASE
);
CREATE TABLE jeevanakshaycashflow (
    janame TEXT COLLATE NOCASE,
    jayear INTEGER,
    jaage INTEGER,
    japlan TEXT COLLATE NOCASE,
    jasp TEXT COLLATE NOCASE,
    jaylypension REAL,
    jaamtpayableondeath TEXT COLLATE NOCASE
);
CREATE TABLE JeevanSaralMatValues (
    age INTEGER,
    Matsa REAL,
    term INTEGER
);
-- only emptied by the program; no column of it is named in the code
CREATE TABLE JeevanSeltavexCashFlow (
    id INTEGER
);
CREATE TABLE JeevanSeltavexFinalTable810 (
    age INTEGER,
    pensionmode TEXT COLLATE NOCASE,
    PensionRate REAL,
    pensiontype INTEGER
);
CREATE TABLE jointlife (
    diff INTEGER,
    factor REAL
);
CREATE TABLE laps_master_policy (
    policy_no TEXT COLLATE NOCASE
);
CREATE TABLE LapseMaster (
    LapsePolNumber TEXT COLLATE NOCASE
);
CREATE TABLE LAtable (
    duration INTEGER,
    LA REAL,
    MorD TEXT COLLATE NOCASE,
    "plan" INTEGER
);
CREATE TABLE lateFeeTable (
    count INTEGER,
    Factor REAL,
    mode TEXT COLLATE NOCASE,
    rate REAL
);
CREATE TABLE LoanMaster (
    LMbpiAmtDue REAL,
    LMBPIdueDD INTEGER,
    LMBPIdueMM INTEGER,
    LMBPIdueYYYY INTEGER,
    LMcalDD INTEGER,
    LMcalMM INTEGER,
    LMcalYYYY INTEGER,
    LMDDMMYYYY TEXT COLLATE NOCASE,
    LMdocdd INTEGER,
    LMdocDDMMYYYY TEXT COLLATE NOCASE,
    LMDOCMM INTEGER,
    LMdocyyyy INTEGER,
    LMdueuptoDDMMYYYY TEXT COLLATE NOCASE,
    LMid TEXT COLLATE NOCASE,
    LMlirate REAL,
    LMLoanAmount REAL,
    LMloandateDD INTEGER,
    LMloandateMM INTEGER,
    LMloandateyyyy INTEGER,
    LMname TEXT COLLATE NOCASE,
    LMnxtDDMMYYYY TEXT COLLATE NOCASE,
    LMPolicyNumber TEXT COLLATE NOCASE,
    LMtotalIntDue TEXT COLLATE NOCASE
);
CREATE TABLE Log_sms_lapspremium (
    AgentID TEXT COLLATE NOCASE,
    message TEXT COLLATE NOCASE,
    mobile TEXT COLLATE NOCASE
);
-- only emptied by the program; no column of it is named in the code
CREATE TABLE MASTER (
    id INTEGER
);
CREATE TABLE MoneyBackRevivalTable (
    MBRAdd01 TEXT COLLATE NOCASE,
    MBRAdd02 TEXT COLLATE NOCASE,
    MBRCity TEXT COLLATE NOCASE,
    MBRdocDD TEXT COLLATE NOCASE,
    MBRdocmm TEXT COLLATE NOCASE,
    MBRdocYYYY TEXT COLLATE NOCASE,
    MBRDueFromDD1 TEXT COLLATE NOCASE,
    MBRDuefromDD2 TEXT COLLATE NOCASE,
    MBRDuefromMM1 TEXT COLLATE NOCASE,
    MBRduefromMM2 TEXT COLLATE NOCASE,
    MBRDuefromYYYY1 TEXT COLLATE NOCASE,
    MBRduefromYYYY2 TEXT COLLATE NOCASE,
    MBRduetoDD1 TEXT COLLATE NOCASE,
    MBRduetoDD2 TEXT COLLATE NOCASE,
    MBRduetoMM1 TEXT COLLATE NOCASE,
    MBRduetoMM2 TEXT COLLATE NOCASE,
    MBRduetoYYYY1 TEXT COLLATE NOCASE,
    MBRduetoYYYY2 TEXT COLLATE NOCASE,
    MBRFullName TEXT COLLATE NOCASE,
    MBRFUPDD TEXT COLLATE NOCASE,
    MBRFUPMM TEXT COLLATE NOCASE,
    MBRFUPYYYY TEXT COLLATE NOCASE,
    MBRMode TEXT COLLATE NOCASE,
    MBRName TEXT COLLATE NOCASE,
    MBRNameTitle TEXT COLLATE NOCASE,
    MBRNetAmtDue1 TEXT COLLATE NOCASE,
    MBRNetAmtDue2 TEXT COLLATE NOCASE,
    MBROSInt1 TEXT COLLATE NOCASE,
    MBROSInt2 TEXT COLLATE NOCASE,
    MBROSPrmAmt1 TEXT COLLATE NOCASE,
    MBROSPrmAmt2 TEXT COLLATE NOCASE,
    MBRPincode TEXT COLLATE NOCASE,
    MBRPlanCode TEXT COLLATE NOCASE,
    MBRPolicyno TEXT COLLATE NOCASE,
    MBRPolTerm INTEGER,
    MBRPremium REAL,
    MBRPrmCount1 TEXT COLLATE NOCASE,
    MBRprmcount2 TEXT COLLATE NOCASE,
    MBRPrmterm INTEGER,
    MBRSA REAL,
    MBRSBDue1 TEXT COLLATE NOCASE,
    MBRSBDue2 TEXT COLLATE NOCASE,
    MBRTotalDues1 TEXT COLLATE NOCASE,
    MBRTotalDues2 TEXT COLLATE NOCASE,
    MBRValidUpToDD1 TEXT COLLATE NOCASE,
    MBRValiduptoDD2 TEXT COLLATE NOCASE,
    MBRValidUptoMM1 TEXT COLLATE NOCASE,
    MBRvaliduptoMM2 TEXT COLLATE NOCASE,
    MBRValidUptoYYYY1 TEXT COLLATE NOCASE,
    MbrValidUptoYYYY2 TEXT COLLATE NOCASE
);
CREATE TABLE mortrates193 (
    age INTEGER,
    LC REAL
);
CREATE TABLE mortrates805806 (
    age INTEGER,
    Mrate REAL
);
CREATE TABLE mortrates811 (
    age INTEGER,
    mortrate811 REAL
);
CREATE TABLE NAVDownLoaded (
    FundType TEXT COLLATE NOCASE,
    Launchdate TEXT COLLATE NOCASE,
    launchdateNAV REAL,
    NAV REAL,
    NAVdate TEXT COLLATE NOCASE,
    navserialnumber INTEGER,
    PlanCode TEXT COLLATE NOCASE,
    PlanName TEXT COLLATE NOCASE
);
CREATE TABLE navtable (
    navserialnumber INTEGER,
    navdata TEXT COLLATE NOCASE
);
CREATE TABLE NewAgencyMaster (
    AAdd1 TEXT COLLATE NOCASE,
    AAdd2 TEXT COLLATE NOCASE,
    AAdd3 TEXT COLLATE NOCASE,
    ACode TEXT COLLATE NOCASE,
    ADesign TEXT COLLATE NOCASE,
    AMail TEXT COLLATE NOCASE,
    AMob TEXT COLLATE NOCASE,
    AName TEXT COLLATE NOCASE,
    APin TEXT COLLATE NOCASE
);
CREATE TABLE NewBonusRate (
    bcode TEXT COLLATE NOCASE,
    oldrate TEXT COLLATE NOCASE,
    newrate TEXT COLLATE NOCASE
);
CREATE TABLE NewCompanyMaster (
    ComCode TEXT COLLATE NOCASE,
    ComName TEXT COLLATE NOCASE,
    ComAdd1 TEXT COLLATE NOCASE,
    ComAdd2 TEXT COLLATE NOCASE,
    ComAdd3 TEXT COLLATE NOCASE,
    ComPIN TEXT COLLATE NOCASE,
    ComConPersionName TEXT COLLATE NOCASE,
    ComConPersionMob TEXT COLLATE NOCASE,
    ComLand TEXT COLLATE NOCASE,
    ComEmail TEXT COLLATE NOCASE
);
CREATE TABLE NewCustomarMaster (
    CusCode TEXT COLLATE NOCASE,
    PolCode TEXT COLLATE NOCASE,
    CusAdd1 TEXT COLLATE NOCASE,
    CusAdd2 TEXT COLLATE NOCASE,
    CusAdd3 TEXT COLLATE NOCASE,
    CusPIN TEXT COLLATE NOCASE,
    CusMob TEXT COLLATE NOCASE,
    CusTel TEXT COLLATE NOCASE,
    CusEmail TEXT COLLATE NOCASE,
    CusFax TEXT COLLATE NOCASE,
    CusName TEXT COLLATE NOCASE,
    AgeProof TEXT COLLATE NOCASE,
    CusDesg TEXT COLLATE NOCASE,
    CusDOB TEXT COLLATE NOCASE,
    CusDOMarr TEXT COLLATE NOCASE,
    CusEducat TEXT COLLATE NOCASE,
    CusGen TEXT COLLATE NOCASE,
    CusHeight TEXT COLLATE NOCASE,
    CusOccp TEXT COLLATE NOCASE,
    CusTitale TEXT COLLATE NOCASE,
    CusWeight TEXT COLLATE NOCASE,
    FamilyHistory TEXT COLLATE NOCASE
);
CREATE TABLE NewFamilyMaster (
    FamilyCode TEXT COLLATE NOCASE,
    FamilyNameTitle TEXT COLLATE NOCASE,
    FamilyName TEXT COLLATE NOCASE,
    FamilyAdd1 TEXT COLLATE NOCASE,
    FamilyAdd2 TEXT COLLATE NOCASE,
    FamilyAdd3 TEXT COLLATE NOCASE,
    FamilyPIN TEXT COLLATE NOCASE,
    FamilyMob TEXT COLLATE NOCASE,
    FamilyTel TEXT COLLATE NOCASE,
    FamilyFax TEXT COLLATE NOCASE,
    FamilyMarital TEXT COLLATE NOCASE,
    FamilyGender TEXT COLLATE NOCASE,
    FamilyReligion TEXT COLLATE NOCASE,
    FamilyEmail TEXT COLLATE NOCASE
);
CREATE TABLE NewImageLocations (
    imgCode TEXT COLLATE NOCASE,
    img1 TEXT COLLATE NOCASE,
    img2 TEXT COLLATE NOCASE,
    img3 TEXT COLLATE NOCASE,
    img4 TEXT COLLATE NOCASE,
    img5 TEXT COLLATE NOCASE,
    img6 TEXT COLLATE NOCASE,
    img7 TEXT COLLATE NOCASE,
    img8 TEXT COLLATE NOCASE,
    img9 TEXT COLLATE NOCASE,
    img10 TEXT COLLATE NOCASE
);
CREATE TABLE NewPerfectClient (
    PCCode TEXT COLLATE NOCASE,
    PCName TEXT COLLATE NOCASE,
    PCAdd TEXT COLLATE NOCASE,
    PCSt TEXT COLLATE NOCASE,
    PCMob TEXT COLLATE NOCASE,
    PCPhone TEXT COLLATE NOCASE,
    PCBranch TEXT COLLATE NOCASE,
    PCDivision TEXT COLLATE NOCASE,
    PCLicenseDate TEXT COLLATE NOCASE,
    PCADCode TEXT COLLATE NOCASE,
    PCUserCode TEXT COLLATE NOCASE,
    PCRegCode TEXT COLLATE NOCASE,
    PCMatchCode TEXT COLLATE NOCASE,
    PCDealerCode TEXT COLLATE NOCASE,
    PCPassword TEXT COLLATE NOCASE
);
CREATE TABLE NewPolicyMaster (
    CusName TEXT COLLATE NOCASE,
    StatusCode TEXT COLLATE NOCASE,
    NewStatusCode TEXT COLLATE NOCASE,
    PolicyNumber TEXT COLLATE NOCASE,
    DOC TEXT COLLATE NOCASE,
    SumAssured REAL,
    PlanCode TEXT COLLATE NOCASE,
    Mode TEXT COLLATE NOCASE,
    PolCode TEXT COLLATE NOCASE,
    CusCode TEXT COLLATE NOCASE,
    CusFamilyCode TEXT COLLATE NOCASE,
    CusCompanyCode TEXT COLLATE NOCASE,
    CusSubAgentCode TEXT COLLATE NOCASE,
    Term INTEGER,
    PPT INTEGER,
    Premium REAL,
    PremiumTax REAL,
    DOM TEXT COLLATE NOCASE,
    FUP TEXT COLLATE NOCASE,
    BranchCode TEXT COLLATE NOCASE,
    Nominee TEXT COLLATE NOCASE,
    NomineeRelationship TEXT COLLATE NOCASE,
    AgencyCode TEXT COLLATE NOCASE,
    AccTerm INTEGER,
    DOB TEXT COLLATE NOCASE,
    DownloadType1 TEXT COLLATE NOCASE,
    DownloadType2 TEXT COLLATE NOCASE,
    DownloadType3 TEXT COLLATE NOCASE,
    FullAddress TEXT COLLATE NOCASE,
    FUPupdateDate TEXT COLLATE NOCASE,
    NewCalcDate TEXT COLLATE NOCASE,
    NewDefermentPeriod INTEGER,
    NewLoanValue INTEGER,
    NewMaturityValue INTEGER,
    NewSurrenderFactor INTEGER,
    NewSurrenderValue INTEGER,
    NewVastedbonus INTEGER,
    PMcustomercode TEXT COLLATE NOCASE
);
CREATE TABLE NewQuotations (
    QTCode TEXT COLLATE NOCASE,
    QPID TEXT COLLATE NOCASE,
    "Plan" INTEGER,
    CAge INTEGER,
    Term INTEGER,
    PPT INTEGER,
    DOC TEXT COLLATE NOCASE,
    SO TEXT COLLATE NOCASE,
    SA REAL,
    YlyBPrem REAL,
    AccSA REAL,
    DABYes TEXT COLLATE NOCASE,
    Tax REAL,
    Mode TEXT COLLATE NOCASE,
    Bonus REAL,
    BonusYes TEXT COLLATE NOCASE,
    Yly REAL,
    Hly REAL,
    Qly REAL,
    ECS REAL,
    Sgl TEXT COLLATE NOCASE,
    Dly REAL,
    RBonus REAL,
    RFAB REAL,
    CTitle TEXT COLLATE NOCASE,
    CName TEXT COLLATE NOCASE,
    DAge INTEGER,
    PenNo TEXT COLLATE NOCASE,
    PenMaturty TEXT COLLATE NOCASE,
    PenMode TEXT COLLATE NOCASE,
    CDOB TEXT COLLATE NOCASE,
    DDOB TEXT COLLATE NOCASE,
    AgtCode TEXT COLLATE NOCASE,
    PlanName TEXT COLLATE NOCASE,
    Mobile TEXT COLLATE NOCASE,
    Loyalty TEXT COLLATE NOCASE
);
CREATE TABLE NewSecontString (
    SecontSt TEXT COLLATE NOCASE
);
CREATE TABLE NewSubAgentMaster (
    SAAdd1 TEXT COLLATE NOCASE,
    SAAdd2 TEXT COLLATE NOCASE,
    SAAdd3 TEXT COLLATE NOCASE,
    SACode TEXT COLLATE NOCASE,
    SAEmail TEXT COLLATE NOCASE,
    SAMob TEXT COLLATE NOCASE,
    SAName TEXT COLLATE NOCASE
);
CREATE TABLE packagecompocombos (
    xpsrno1 TEXT COLLATE NOCASE,
    xpsrno2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xPlanCode TEXT COLLATE NOCASE,
    xPolterm INTEGER,
    xPPT INTEGER,
    xmode TEXT COLLATE NOCASE,
    xbasesa REAL,
    xbaseprm REAL,
    xaccsa REAL,
    xaccprm REAL,
    xtrsa REAL,
    xtrprm REAL,
    xcirsa REAL,
    xcirprm REAL,
    xpwbprm REAL,
    xtotalprm REAL,
    xtotalprmannualised REAL,
    xppp TEXT COLLATE NOCASE
);
CREATE TABLE packagecompoParivar (
    xpsrno1 TEXT COLLATE NOCASE,
    xpsrno2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xPlanCode TEXT COLLATE NOCASE,
    xPolterm INTEGER,
    xPPT INTEGER,
    xmode TEXT COLLATE NOCASE,
    xbasesa REAL,
    xbaseprm REAL,
    xaccsa REAL,
    xaccprm REAL,
    xtrsa REAL,
    xtrprm REAL,
    xcirsa REAL,
    xcirprm REAL,
    xpwbprm REAL,
    xtotalprm REAL,
    xtotalprmannualised REAL,
    xppp TEXT COLLATE NOCASE,
    xname TEXT COLLATE NOCASE
);
CREATE TABLE PaidUpValuesMoneyBack (
    duration INTEGER,
    Paidupfactor REAL,
    planno TEXT COLLATE NOCASE
);
CREATE TABLE Partpayment (
    Cid TEXT COLLATE NOCASE,
    PName TEXT COLLATE NOCASE,
    Ppolicy TEXT COLLATE NOCASE,
    PCommDate TEXT COLLATE NOCASE,
    PFUP TEXT COLLATE NOCASE,
    Pplan TEXT COLLATE NOCASE,
    Pterm INTEGER,
    Pppt INTEGER,
    PMode TEXT COLLATE NOCASE,
    PPremium REAL,
    PPayDate TEXT COLLATE NOCASE,
    PBalance REAL,
    PAmtDeposit REAL,
    PRebate REAL,
    PAgentCode TEXT COLLATE NOCASE,
    POtherDetails TEXT COLLATE NOCASE
);
CREATE TABLE PensionRateForJeevanSeltavex6 (
    annuityoption INTEGER,
    vestingage INTEGER
);
CREATE TABLE Plan165WorkingSheetNEW (
    psrno1 TEXT COLLATE NOCASE,
    psrno2 TEXT COLLATE NOCASE,
    csrno INTEGER,
    yr165 INTEGER,
    fvboy165 REAL,
    invprm165 REAL,
    deathsa165 REAL,
    deathla165 REAL,
    ropamt165 REAL,
    riskcoveramt165 REAL,
    mrate165 REAL,
    mortcharge165 REAL,
    fveoy165 REAL,
    policyterm INTEGER,
    intrate REAL,
    ABpremium165 REAL
);
CREATE TABLE Plan810RateAdditions (
    pensionmode TEXT COLLATE NOCASE,
    pensionpurchasepricefrom REAL,
    pensionpurchasepriceto REAL,
    PensionRateAddition REAL
);
CREATE TABLE PLANCODE (
    PlanCode TEXT COLLATE NOCASE
);
CREATE TABLE PLANCODEstable (
    PLANCODE TEXT COLLATE NOCASE,
    PlanName TEXT COLLATE NOCASE
);
CREATE TABLE plans (
    maxAge INTEGER,
    maxterm INTEGER,
    minAge INTEGER,
    minterm INTEGER,
    planNo INTEGER
);
CREATE TABLE plansofferedtablewithTermRider (
    xplancode TEXT COLLATE NOCASE,
    xpolterm INTEGER,
    xppt INTEGER,
    xsumassured REAL,
    xaccsa REAL,
    xtrsa REAL,
    xylyprm REAL,
    xhlyprm REAL,
    xqlyprm REAL,
    xmlysssprm REAL,
    xage INTEGER
);
CREATE TABLE PolicyMaster (
    PMCustomerCode INTEGER,
    PMcustomername TEXT COLLATE NOCASE,
    PMCompanyName TEXT COLLATE NOCASE,
    PMPolicyNumber TEXT COLLATE NOCASE,
    PMdocdd INTEGER,
    PMdocMM INTEGER,
    PMdocYYYY INTEGER,
    PMdobdd INTEGER,
    PMdobMM INTEGER,
    PMdobYYYY INTEGER,
    PMPlanCode TEXT COLLATE NOCASE,
    PMsumassured REAL,
    PMPolicyTerm INTEGER,
    PMPremiumTerm INTEGER,
    PMDefermentPeriod TEXT COLLATE NOCASE,
    PMMode TEXT COLLATE NOCASE,
    PMtotalModalpremium REAL,
    PMbasicmodalpremium REAL,
    PMfupMM INTEGER,
    PMfupYYYY INTEGER,
    PMagencyCode TEXT COLLATE NOCASE,
    PMBranchCode TEXT COLLATE NOCASE,
    PMstatuscode TEXT COLLATE NOCASE,
    PMDevOfficerCode TEXT COLLATE NOCASE,
    PMVastedbonus REAL,
    PMSurrenderValue REAL,
    PMLoanValue REAL,
    PMMaturityValue REAL,
    pmADBriderSA REAL,
    pmADBriderpremium REAL,
    pmADBriderDD INTEGER,
    pmADBriderMM INTEGER,
    pmADBriderYYYY INTEGER,
    pmTRSA REAL,
    pmTRpremium REAL,
    pmTRDD INTEGER,
    pmTRMM INTEGER,
    pmTRYYYY INTEGER,
    pmCIRsa REAL,
    pmCIRpremium REAL,
    pmCIRDD INTEGER,
    pmCIRMM INTEGER,
    pmCIRYYYY INTEGER,
    pmPWBpremium REAL,
    pmPWBdd INTEGER,
    pmPWBmm INTEGER,
    pmPWByyyy INTEGER,
    PMpolicytype TEXT COLLATE NOCASE,
    PMnominee TEXT COLLATE NOCASE,
    PMNomineeRelationship TEXT COLLATE NOCASE,
    PMAppointee TEXT COLLATE NOCASE,
    PMMinorLAname TEXT COLLATE NOCASE,
    PMAgeProof TEXT COLLATE NOCASE,
    PMcalcDate TEXT COLLATE NOCASE,
    AccTerm INTEGER,
    DownloadType1 TEXT COLLATE NOCASE,
    DownloadType2 TEXT COLLATE NOCASE,
    DownloadType3 TEXT COLLATE NOCASE,
    DownloadType4 INTEGER,
    PMplanName TEXT COLLATE NOCASE,
    PMSurrenderFactor REAL,
    PMUliporNot TEXT COLLATE NOCASE,
    PMvdDD TEXT COLLATE NOCASE,
    PMvdMM TEXT COLLATE NOCASE,
    PMvdYYYY TEXT COLLATE NOCASE,
    StatusCode TEXT COLLATE NOCASE
);
CREATE TABLE PolicymasterCOPY (
    PMCustomerCode INTEGER,
    PMcustomername TEXT COLLATE NOCASE,
    PMCompanyName TEXT COLLATE NOCASE,
    PMPolicyNumber TEXT COLLATE NOCASE,
    PMdocdd INTEGER,
    PMdocMM INTEGER,
    PMdocYYYY INTEGER,
    PMdobdd INTEGER,
    PMdobMM INTEGER,
    PMdobYYYY INTEGER,
    PMPlanCode TEXT COLLATE NOCASE,
    PMsumassured REAL,
    PMPolicyTerm INTEGER,
    PMPremiumTerm INTEGER,
    PMDefermentPeriod TEXT COLLATE NOCASE,
    PMMode TEXT COLLATE NOCASE,
    PMtotalModalpremium REAL,
    PMbasicmodalpremium REAL,
    PMfupMM INTEGER,
    PMfupYYYY INTEGER,
    PMagencyCode TEXT COLLATE NOCASE,
    PMBranchCode TEXT COLLATE NOCASE,
    PMstatuscode TEXT COLLATE NOCASE,
    PMDevOfficerCode TEXT COLLATE NOCASE,
    PMVastedbonus REAL,
    PMSurrenderValue REAL,
    PMLoanValue REAL,
    PMMaturityValue REAL,
    pmADBriderSA REAL,
    pmADBriderpremium REAL,
    pmADBriderDD INTEGER,
    pmADBriderMM INTEGER,
    pmADBriderYYYY INTEGER,
    pmTRSA REAL,
    pmTRpremium REAL,
    pmTRDD INTEGER,
    pmTRMM INTEGER,
    pmTRYYYY INTEGER,
    pmCIRsa REAL,
    pmCIRpremium REAL,
    pmCIRDD INTEGER,
    pmCIRMM INTEGER,
    pmCIRYYYY INTEGER,
    pmPWBpremium REAL,
    pmPWBdd INTEGER,
    pmPWBmm INTEGER,
    pmPWByyyy INTEGER,
    PMpolicytype TEXT COLLATE NOCASE,
    PMnominee TEXT COLLATE NOCASE,
    PMNomineeRelationship TEXT COLLATE NOCASE,
    PMAppointee TEXT COLLATE NOCASE,
    PMMinorLAname TEXT COLLATE NOCASE,
    PMAgeProof TEXT COLLATE NOCASE,
    PMcalcDate TEXT COLLATE NOCASE,
    AccTerm INTEGER,
    DownloadType1 TEXT COLLATE NOCASE,
    DownloadType2 TEXT COLLATE NOCASE,
    DownloadType3 TEXT COLLATE NOCASE,
    DownloadType4 INTEGER,
    PMplanName TEXT COLLATE NOCASE,
    PMSurrenderFactor REAL,
    PMUliporNot TEXT COLLATE NOCASE,
    PMvdDD TEXT COLLATE NOCASE,
    PMvdMM TEXT COLLATE NOCASE,
    PMvdYYYY TEXT COLLATE NOCASE,
    StatusCode TEXT COLLATE NOCASE
);
-- only emptied by the program; no column of it is named in the code
CREATE TABLE policymasterTEMP (
    id INTEGER
);
CREATE TABLE PWB_rates_178 (
    age025 TEXT COLLATE NOCASE,
    age2630 TEXT COLLATE NOCASE,
    age3135 TEXT COLLATE NOCASE,
    age3640 TEXT COLLATE NOCASE,
    age4145 TEXT COLLATE NOCASE,
    age4650 TEXT COLLATE NOCASE,
    age5155 TEXT COLLATE NOCASE,
    duration INTEGER
);
CREATE TABLE PWBrate178 (
    AccumulationPeriod INTEGER,
    age INTEGER,
    premterm INTEGER,
    Rate REAL
);
CREATE TABLE PWBrates102and109 (
    age025 TEXT COLLATE NOCASE,
    age2630 TEXT COLLATE NOCASE,
    age2631 TEXT COLLATE NOCASE,
    age3135 TEXT COLLATE NOCASE,
    age3640 TEXT COLLATE NOCASE,
    age4145 TEXT COLLATE NOCASE,
    age4650 TEXT COLLATE NOCASE,
    duration INTEGER
);
CREATE TABLE PWBrates184and185 (
    age025 TEXT COLLATE NOCASE,
    age2630 TEXT COLLATE NOCASE,
    age3135 TEXT COLLATE NOCASE,
    age3640 TEXT COLLATE NOCASE,
    age4145 TEXT COLLATE NOCASE,
    age4650 TEXT COLLATE NOCASE,
    duration INTEGER
);
CREATE TABLE PWBratesNEW (
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE RidersRate159 (
    age2025 TEXT COLLATE NOCASE,
    age2630 TEXT COLLATE NOCASE,
    age3135 TEXT COLLATE NOCASE,
    age3640 TEXT COLLATE NOCASE,
    age4145 TEXT COLLATE NOCASE,
    age4650 TEXT COLLATE NOCASE,
    duration INTEGER,
    mode TEXT COLLATE NOCASE,
    type TEXT COLLATE NOCASE
);
CREATE TABLE RidersRateNew (
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    Ridercode INTEGER,
    term INTEGER
);
CREATE TABLE SBMaster (
    SBAgencyCode TEXT COLLATE NOCASE,
    SBAmount REAL,
    SBDOCdd INTEGER,
    SBDOCmm INTEGER,
    SBDOCyyyy INTEGER,
    SBDueMM INTEGER,
    SBDueYYYY INTEGER,
    SBfupdd INTEGER,
    SBfupMM INTEGER,
    sbfupyyyy INTEGER,
    SBMobileNo TEXT COLLATE NOCASE,
    SBName TEXT COLLATE NOCASE,
    SBPlanCode TEXT COLLATE NOCASE,
    SBPolNumber TEXT COLLATE NOCASE,
    SBPolTerm INTEGER,
    SBPrmTerm INTEGER,
    SBSA REAL
);
CREATE TABLE sendsms_premlaps (
    cust_name TEXT COLLATE NOCASE,
    policy_no TEXT COLLATE NOCASE,
    laps_on TEXT COLLATE NOCASE,
    premium REAL,
    mobile TEXT COLLATE NOCASE
);
CREATE TABLE singledoublepresentations (
    xpsrno1 TEXT COLLATE NOCASE,
    xpsrno2 TEXT COLLATE NOCASE,
    xcsrno INTEGER,
    xplancode TEXT COLLATE NOCASE,
    xpolterm INTEGER,
    xppt INTEGER,
    xsa REAL,
    xentryAge INTEGER,
    controlserialnumber INTEGER
);
CREATE TABLE SLMaster (
    SL1 TEXT COLLATE NOCASE,
    SL10 TEXT COLLATE NOCASE,
    SL2 TEXT COLLATE NOCASE,
    SL4 TEXT COLLATE NOCASE,
    SL6 TEXT COLLATE NOCASE,
    SL7 TEXT COLLATE NOCASE,
    SL8 TEXT COLLATE NOCASE,
    SL9 TEXT COLLATE NOCASE
);
CREATE TABLE StatusCodes (
    StatusCode INTEGER,
    StatusType TEXT COLLATE NOCASE
);
CREATE TABLE SurrederFactors90 (
    Duration INTEGER,
    SVFactor REAL,
    Term INTEGER
);
CREATE TABLE svfactorfor175 (
    duration INTEGER,
    svFACTOR REAL
);
CREATE TABLE SVFactorForEndowment (
    Duration INTEGER,
    PolicyTerm INTEGER,
    SVFactor REAL
);
CREATE TABLE svfactorforWholeLife (
    duration INTEGER,
    policyterm INTEGER,
    SVfactor REAL
);
CREATE TABLE svrateBimaNivesh2005 (
    duration INTEGER,
    SVfactor REAL,
    term INTEGER
);
CREATE TABLE svtable (
    duration INTEGER,
    svvalue REAL,
    term INTEGER
);
CREATE TABLE svtableWL (
    age INTEGER,
    svfactor REAL,
    term INTEGER
);
CREATE TABLE TempPolMaster (
    DOCdd INTEGER,
    DOCmm INTEGER,
    DOCyy INTEGER,
    DownloadType TEXT COLLATE NOCASE,
    Mode TEXT COLLATE NOCASE,
    PlanNo TEXT COLLATE NOCASE,
    PolicyNo TEXT COLLATE NOCASE,
    PPT INTEGER,
    Premium REAL,
    SumA TEXT COLLATE NOCASE,
    Term INTEGER
);
CREATE TABLE TermRider178 (
    accumulationperiod INTEGER,
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    ridercode INTEGER
);
CREATE TABLE TermRiders162 (
    age INTEGER,
    premterm INTEGER,
    Rate REAL,
    ridercode INTEGER,
    term INTEGER
);
CREATE TABLE titlenames (
    TitleName TEXT COLLATE NOCASE
);
CREATE TABLE TPrates (
    Age INTEGER,
    PlanNo INTEGER,
    PremTerm INTEGER,
    Rate REAL,
    Term INTEGER
);
CREATE TABLE TPrates114 (
    age INTEGER,
    Hage INTEGER,
    premium REAL,
    term INTEGER
);
CREATE TABLE TPrates179 (
    age INTEGER,
    planno INTEGER,
    premterm INTEGER,
    Rate REAL,
    term INTEGER
);
CREATE TABLE TPrates186 (
    age INTEGER,
    FirstYear INTEGER,
    planno INTEGER,
    premterm INTEGER,
    Subseyear INTEGER,
    term INTEGER
);
CREATE TABLE TPrates192 (
    age INTEGER,
    rate REAL,
    term INTEGER
);
CREATE TABLE TPrates807 (
    age INTEGER,
    policyterm INTEGER,
    premiumterm INTEGER,
    rate REAL
);
CREATE TABLE TPrates809 (
    age INTEGER,
    rate REAL
);
CREATE TABLE TPrates812 (
    entryage INTEGER,
    polterm INTEGER,
    prmterm INTEGER,
    tprate REAL
);
CREATE TABLE WebRro (
    AgencyCode TEXT COLLATE NOCASE,
    Datefrom TEXT COLLATE NOCASE,
    DateTo TEXT COLLATE NOCASE,
    FullName TEXT COLLATE NOCASE,
    FullnameStatus TEXT COLLATE NOCASE,
    ImageDown TEXT COLLATE NOCASE,
    ImageStatus TEXT COLLATE NOCASE,
    LapsedPageLt TEXT COLLATE NOCASE,
    LapsedPageSt TEXT COLLATE NOCASE,
    LapsedStatus TEXT COLLATE NOCASE,
    PolCalPageLt TEXT COLLATE NOCASE,
    PolCalPageSt TEXT COLLATE NOCASE,
    PolCalStatus TEXT COLLATE NOCASE,
    TotalPolPageLt TEXT COLLATE NOCASE,
    TotalPolPageSt TEXT COLLATE NOCASE,
    TotalPolStatus TEXT COLLATE NOCASE
);

-- Rows the program reads and never writes, as the program itself holds them:
-- the status codes and their names (Common.SettingsAndLookupTables.vb statusCode/statusType)
INSERT INTO StatusCodes (StatusCode, StatusType) VALUES
    (11, 'Cancelled Policy -FP cheque Dishonoured'),
    (12, 'Cancelled during cooling off period'),
    (21, 'In force policy'),
    (31, 'Reduced Paid Up'),
    (32, 'Fully Paid Up'),
    (33, 'Single Premium'),
    (41, 'Lapsed without SV'),
    (42, 'Lapsed with GSV'),
    (43, 'Surrendered'),
    (51, 'Auto Premium Loan'),
    (61, 'PWB period in CDA (no premiums required)'),
    (62, 'PWB period because of Disability'),
    (67, 'Discounted Claim'),
    (68, 'Duplicate'),
    (69, 'Risk Suspended'),
    (70, 'Death Claim reported in lapsed policy'),
    (71, 'Death Claim reported where policy is not in lapsed'),
    (72, 'Maturity Claim admitted/Expired Term Ass/Exp of Def Period'),
    (73, 'Maturity Claim Admitted'),
    (74, 'Death Claim Admitted'),
    (75, 'Death Claim Admitted'),
    (76, 'Death of Child before vesting'),
    (78, 'Second Death Claim in Jeevan Sathi'),
    (79, 'Death of LA in Ulip (after booking of surrender & before 3 years )'),
    (81, 'Policy Surrendered/Discounted'),
    (82, 'Death Claim Paid'),
    (83, 'Maturity Claim Paid'),
    (84, 'Policy Cancelled'),
    (85, 'Transferred Out to another DO'),
    (86, 'Transferred out to another Branch'),
    (87, 'Transferred out to SSS/GSD (same BO)'),
    (88, 'Transferred from SSS/GSD ( same BO)'),
    (89, 'Sickness Claim in AshaDeep'),
    (91, 'Life Assd Married in Jeevan Sukanya'),
    (92, 'Surgical Claim in Asha Deep'),
    (93, 'Payment of death claim after maturity');
-- the company of the policies (POLICY_MASTER.LoadSearchAndScanImage.vb ComboCompany.Text = "LIC")
INSERT INTO CompanyNames (CompanyName) VALUES ('LIC');
-- the name titles of the forms' title lists
INSERT INTO titlenames (TitleName) VALUES ('Mr.'), ('Mrs.'), ('Miss.'), ('Mast.'), ('Shri '), ('Smt.'), ('Doc.');
