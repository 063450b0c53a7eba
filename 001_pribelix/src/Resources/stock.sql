-- Schema and first rows of the bundled database (My.Resources.stock), which SplashScreen1
-- copies to the user's documents on first start. Rebuild it with:
--   rm -f stock.db && sqlite3 stock.db < stock.sql
CREATE TABLE Account (
    username TEXT,
    password TEXT,
    beizhu TEXT,
    picurl TEXT,
    zzj REAL,
    cszj REAL,
    kyzj REAL,
    sz REAL,
    jyts REAL,
    sxfbl REAL
);

CREATE TABLE System (
    MA_N1 REAL,
    MA_N2 REAL,
    MA_N3 REAL,
    VOL_N1 REAL,
    VOL_N2 REAL,
    MACD_N1 REAL,
    MACD_N2 REAL,
    MACD_N3 REAL
);

CREATE TABLE TradeLog (
    stockid TEXT,
    username TEXT,
    B_date TEXT,
    B_price REAL,
    S_date TEXT,
    S_price REAL,
    T_size REAL,
    T_gain REAL,
    T_maxgain REAL,
    T_mingain REAL,
    T_timelong REAL,
    B_fees REAL,
    B_guohu REAL,
    S_fees REAL,
    S_guohu REAL,
    S_yinhua REAL,
    fupandate TEXT DEFAULT (datetime('now','localtime'))
);

CREATE TABLE EveryDayHistory (
    username TEXT,
    stockid TEXT,
    stockdate TEXT,
    stocklastclose REAL,
    stockclose REAL,
    stockhigh REAL,
    stocklow REAL,
    zhangfu REAL
);

CREATE TABLE Notes (
    title TEXT,
    context TEXT,
    username TEXT
);

-- The test account; changePass tells users its password.
INSERT INTO Account (username, password, zzj, cszj, kyzj, sz, jyts, sxfbl)
VALUES ('test', '111111', 100000, 100000, 100000, 0, 0, 15);

-- The indicator periods of KMAVOLMACD's field defaults.
INSERT INTO System VALUES (5, 20, 20, 5, 20, 12, 26, 9);
