-- Schema of an empty feedlot file (*.jalnenex_gc). The build runs this script through the
-- sqlite3 tool to make "Empty Feedlot.jalnenex_gc" in the output folder. The file has no password:
-- OpenSQLConnectionWithPW adds the program's password the first time a copy of it is opened.
-- Tables and columns are the ones the program's SQL reads and writes. IDs are made by SQLite,
-- because the program finds a new row again by its name and date. Booleans are stored as -1/0,
-- dates as 'yyyy-MM-dd' text, and date-times as 'yyyy-MM-dd HH:mm:ss' text.

CREATE TABLE Feedlot (FeedlotID INTEGER PRIMARY KEY AUTOINCREMENT, FeedlotName TEXT, ProgramVersion TEXT,
  FeedlotFileVersion INTEGER, CreationDate DATE, FeedlotType TEXT, OwnerName TEXT, ContactName TEXT,
  Address TEXT, Address2 TEXT, City TEXT, State TEXT, Zip TEXT, Country TEXT, Phone TEXT, Phone2 TEXT,
  CellPhone TEXT, Fax TEXT, Email TEXT, Comments TEXT, Formulator TEXT, LastUpdateDate DATETIME);

CREATE TABLE Economics (EconID INTEGER PRIMARY KEY AUTOINCREMENT, EconName TEXT, EconDate DATE,
  EconIndex INTEGER, LastUpdateDate DATETIME, Notes TEXT, PurchasePrice REAL, YardageFee REAL,
  InterestOnAnimals REAL, InterestOnFeed REAL, TruckingInFee REAL, ProcessingInFee REAL, NumImplants INTEGER,
  ImplantCost REAL, BetaAgonistUsed BOOLEAN, SalePercentChoice REAL, SaleSelectPrice REAL,
  SaleChoicePrice REAL, TruckingOutFee REAL, SalesFee REAL);

CREATE TABLE CattleGroups (GroupID INTEGER PRIMARY KEY AUTOINCREMENT, GroupName TEXT, GroupArrivalDate DATE,
  ParentGroupID INTEGER, ParentGroupName TEXT, ParentGroupArrivalDate DATE, EconID INTEGER, EconName TEXT,
  EconDate DATE, EnvName TEXT, LastUpdateDate DATETIME, Notes TEXT, PurchaseDate DATE,
  NumAnimalsPurchased INTEGER, PurchasePrice REAL, YardageFee REAL, InterestOnAnimals REAL,
  InterestOnFeed REAL, TruckingInFee REAL, ProcessingInFee REAL, NumImplants INTEGER, ImplantCost REAL,
  BetaAgonistUsed BOOLEAN, SalePercentChoice REAL, SaleSelectPrice REAL, SaleChoicePrice REAL,
  TruckingOutFee REAL, SalesFee REAL, PurchaseInWeight REAL, PurchaseInBCS9 REAL, PurchaseInShrink REAL,
  SaleOutWeight REAL, SaleOutBCS9 REAL, SaleOutShrink REAL, Sex TEXT, FrameSize TEXT, BreedType TEXT,
  PurchaseInAgeDays INTEGER, AdjustDMI BOOLEAN, JALNENEXIntakeBiasAdjust BOOLEAN, AutoAdjustDMIEnv BOOLEAN,
  AdjustMaintenance BOOLEAN, AutoAdjustMaint BOOLEAN, GroupClosed BOOLEAN, SaleDate DATE,
  NumAnimalsSold INTEGER, NumAnimalsDied INTEGER, NumAnimalsRefed INTEGER, TotalPurchasePrice REAL,
  TotalSalePrice REAL, TotalFeedCost REAL, TotalYardage REAL, TotalIntOnAnimals REAL, TotalIntOnFeed REAL,
  TotalSalesCost REAL, TotalCost REAL, NetIncomePerHeadSold REAL, NetIncome REAL, GroupAvgNEm REAL,
  GroupAvgNEg REAL);

CREATE TABLE Periods (PeriodID INTEGER PRIMARY KEY AUTOINCREMENT, GroupID INTEGER, GroupName TEXT,
  GroupArrivalDate DATE, PeriodName TEXT, PeriodStartDate DATE, PeriodPen TEXT, PeriodDays INTEGER,
  PeriodInWeight REAL, PeriodInputtedADG REAL, PeriodProjectedADG REAL, PeriodUsedADG REAL,
  PeriodDeathLossPerc REAL, PeriodInputtedDMI REAL, PeriodProjectedDMI REAL, PeriodUsedDMI REAL,
  PeriodAvgNEm REAL, PeriodAvgNEg REAL, PeriodStartNumAnimals INTEGER, PeriodBCS9 REAL,
  PeriodManualDMIAdj REAL, PeriodManualEnvAdj REAL, PeriodClosed BOOLEAN, PeriodClosedDate DATE,
  PeriodTemperature REAL, PeriodWindSpeed REAL, PeriodMudDepth REAL, PeriodCoatCondition TEXT,
  PeriodHairDepth REAL, PeriodRecipeName TEXT, LastUpdateDate DATETIME, Notes TEXT);

CREATE TABLE Recipes (RecipeID INTEGER PRIMARY KEY AUTOINCREMENT, RecipeName TEXT, Formulator TEXT,
  DateFormulated DATE, DateLastEdited DATETIME, Notes TEXT, RecipeIndex INTEGER);

CREATE TABLE RecipeFeeds (RecipeFeedID INTEGER PRIMARY KEY AUTOINCREMENT, RecipeID INTEGER, FeedID INTEGER,
  RecipeName TEXT, FeedName TEXT, Source TEXT, SourceID TEXT, Mill_ID TEXT, perDM REAL,
  LastUpdateDate DATETIME);

-- The same columns as the FeedData layout that DBUpdateFeedDataTable (modDBFunctions.DatabaseSetup.vb) creates.
CREATE TABLE 'FeedData' ( 'FeedID' integer NOT NULL, 'FeedName' nvarchar(255) NOT NULL,
  'Source' nvarchar(255) NOT NULL, 'SourceID' nvarchar(255) NOT NULL, 'Mill_ID' nvarchar(255) NOT NULL,
  'JALNENEX_ID' nvarchar(255), 'FeedType' nvarchar(255), 'VaryDM' boolean NOT NULL DEFAULT 0,
  'WorkingPrice' float(12,2), 'Purchased' boolean NOT NULL DEFAULT 1, 'OnFarm' boolean NOT NULL DEFAULT 1,
  'Available' boolean NOT NULL DEFAULT 1, 'Density' float(12,2), 'FeedDataSource' nvarchar(255),
  'LastUpdateDate' date, 'Notes' text, 'EditedBy' nvarchar(255), 'Price_LastUpdateDate' date,
  'DM' float(12,2), 'Conc' float(12,2), 'CP' float(12,2), 'ADIP' float(12,2), 'NDIP' float(12,2),
  'NFC' float(12,2), 'NDF' float(12,2), 'Lignin' float(12,2), 'Ash' float(12,2), 'EE' float(12,2),
  'TFA_EE' float(12,2), 'TFA_DM' float(12,2), 'C12_0' float(12,2), 'C14_0' float(12,2),
  'C16_0' float(12,2), 'C16_1' float(12,2), 'C18_0' float(12,2), 'C18_1_Trans' float(12,2),
  'C18_1_Cis' float(12,2), 'C18_2' float(12,2), 'C18_3' float(12,2), 'OtherLipid' float(12,2),
  'Ca' float(12,2), 'P' float(12,2), 'Prot_A_ID' float(12,2), 'Prot_B1_ID' float(12,2),
  'Prot_B2_ID' float(12,2), 'Inputted_NEm' float(12,2), 'Inputted_NEg' float(12,2),
  'Inputted_TDN' float(12,2), 'PAF' float(12,2), 'CoProduct' float(12,2), 'L1_TDN_1X' float(12,2),
  'L1_DE_1X' float(12,2), 'L1_ME_1X' float(12,2), 'L1_NEm_1X' float(12,2), 'L1_NEg_1X' float(12,2),
  PRIMARY KEY('FeedID') );
