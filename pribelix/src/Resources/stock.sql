-- Schema and first rows of the bundled database (My.Resources.stock), which SplashScreen1
-- copies to the user's documents on first start. Rebuild it with:
--   rm -f stock.db && sqlite3 stock.db < stock.sql
-- Numbers are declared DOUBLE, which SQLite stores as REAL: Mono.Data.Sqlite reads a column
-- declared REAL as Single, which would lose the cents of larger sums.
CREATE TABLE Account (
    username TEXT,
    password TEXT,
    beizhu TEXT,
    picurl TEXT,
    zzj DOUBLE,
    cszj DOUBLE,
    kyzj DOUBLE,
    sz DOUBLE,
    jyts DOUBLE,
    sxfbl DOUBLE
);

CREATE TABLE System (
    MA_N1 DOUBLE,
    MA_N2 DOUBLE,
    MA_N3 DOUBLE,
    VOL_N1 DOUBLE,
    VOL_N2 DOUBLE,
    MACD_N1 DOUBLE,
    MACD_N2 DOUBLE,
    MACD_N3 DOUBLE
);

CREATE TABLE TradeLog (
    stockid TEXT,
    username TEXT,
    B_date TEXT,
    B_price DOUBLE,
    S_date TEXT,
    S_price DOUBLE,
    T_size DOUBLE,
    T_gain DOUBLE,
    T_maxgain DOUBLE,
    T_mingain DOUBLE,
    T_timelong DOUBLE,
    B_fees DOUBLE,
    B_guohu DOUBLE,
    S_fees DOUBLE,
    S_guohu DOUBLE,
    S_yinhua DOUBLE,
    fupandate TEXT DEFAULT (datetime('now','localtime'))
);

CREATE TABLE EveryDayHistory (
    username TEXT,
    stockid TEXT,
    stockdate TEXT,
    stocklastclose DOUBLE,
    stockclose DOUBLE,
    stockhigh DOUBLE,
    stocklow DOUBLE,
    zhangfu DOUBLE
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
