-- Contest log (TBLcontest) and contest list (Contest) of newlog.db, used by ContestSetup2,
-- ContestmodeRTTY, Score, the contest rules classes and the Cabrillo export (Module Cabrillo2).
-- Contest.Name (and the Contest column the setup's combo shows) is the key ContestmodeRTTY
-- picks its rules object by: CQWWRTTY, CQWPXRTTY, JARTSWWRTY, CQWWCW, DX.
CREATE TABLE IF NOT EXISTS TBLcontest (
    ID INTEGER PRIMARY KEY,
    OPCALL TEXT,
    RSTSENT TEXT,
    RSTRCVD TEXT,
    N_Sent TEXT,
    N_Rcved TEXT,
    CQZONE TEXT,
    MODE TEXT,
    BAND TEXT,
    FreqID TEXT,
    TimeOFF TEXT,
    TimeON TEXT,
    State_Prov TEXT,
    QsoDate TEXT,
    SentExchange TEXT,
    RcvdExchange TEXT,
    ContestName TEXT,
    CountryPrefix TEXT,
    WPXPrefix TEXT,
    Points INTEGER
);

CREATE TABLE IF NOT EXISTS Contest (
    Name TEXT PRIMARY KEY,
    Contest TEXT,
    DisplayName TEXT,
    CabrilloName TEXT,
    Mode TEXT
);

INSERT OR IGNORE INTO Contest (Name, Contest, DisplayName, CabrilloName, Mode) VALUES
    ('CQWWRTTY', 'CQWWRTTY', 'CQ World Wide DX Contest RTTY', 'CQ-WW-RTTY', 'RTTY'),
    ('CQWPXRTTY', 'CQWPXRTTY', 'CQ WPX Contest RTTY', 'CQ-WPX-RTTY', 'RTTY'),
    ('JARTSWWRTY', 'JARTSWWRTY', 'JARTS World Wide RTTY Contest', 'JARTS-WW-RTTY', 'RTTY'),
    ('CQWWCW', 'CQWWCW', 'CQ World Wide DX Contest CW', 'CQ-WW-CW', 'CW'),
    ('DX', 'DX', 'DX contest (zone exchange, no multipliers)', 'DX', 'RTTY');
