-- Schema and band plan of newlogSpots.db (cluster spots and band modes) of 007 DraveNix; the build
-- turns this file into newlogSpots.db beside the program.

-- One row per spotted call and band: a new spot of the same call on the same band replaces it.
CREATE TABLE Spots (
  Callsign TEXT, TimeStamp TEXT, Freq REAL, AudioFreq REAL, Mode TEXT, Band TEXT, QSXFreq REAL,
  Comment TEXT, Spotter TEXT, GridSquare TEXT, CountryName TEXT, Continent TEXT, CountryPrefix TEXT,
  Latitude REAL, Longitude REAL, IsDupe INTEGER, Type TEXT, RadioMode TEXT, DataStr TEXT,
  PRIMARY KEY (Callsign, Band)
);

-- Band plan: Band in metres (as MeterBandFor), LowFreq/HighFreq in kHz, default report, and the
-- rig mode (USB, LSB, CW, RTTY, FM) set when the frequency enters the segment. Where segments
-- overlap, the one with the higher LowFreq wins.
CREATE TABLE BandModes (
  Band INTEGER, Mode TEXT, LowFreq INTEGER, HighFreq INTEGER, Report TEXT, RadioMode TEXT
);
INSERT INTO BandModes VALUES
  (160, 'CW', 1800, 1838, '599', 'CW'), (160, 'RTTY', 1838, 1840, '599', 'RTTY'), (160, 'FT8', 1840, 1843, '-10', 'USB'), (160, 'SSB', 1843, 2000, '59', 'LSB'),
  (80, 'CW', 3500, 3570, '599', 'CW'), (80, 'RTTY', 3570, 3600, '599', 'RTTY'), (80, 'FT8', 3573, 3576, '-10', 'USB'), (80, 'SSB', 3600, 4000, '59', 'LSB'),
  (40, 'CW', 7000, 7040, '599', 'CW'), (40, 'RTTY', 7040, 7060, '599', 'RTTY'), (40, 'FT8', 7074, 7077, '-10', 'USB'), (40, 'SSB', 7060, 7300, '59', 'LSB'),
  (30, 'CW', 10100, 10130, '599', 'CW'), (30, 'RTTY', 10130, 10150, '599', 'RTTY'), (30, 'FT8', 10136, 10139, '-10', 'USB'),
  (20, 'CW', 14000, 14070, '599', 'CW'), (20, 'RTTY', 14070, 14100, '599', 'RTTY'), (20, 'FT8', 14074, 14077, '-10', 'USB'), (20, 'SSB', 14100, 14350, '59', 'USB'),
  (17, 'CW', 18068, 18095, '599', 'CW'), (17, 'RTTY', 18095, 18111, '599', 'RTTY'), (17, 'FT8', 18100, 18103, '-10', 'USB'), (17, 'SSB', 18111, 18168, '59', 'USB'),
  (15, 'CW', 21000, 21070, '599', 'CW'), (15, 'RTTY', 21070, 21150, '599', 'RTTY'), (15, 'FT8', 21074, 21077, '-10', 'USB'), (15, 'SSB', 21150, 21450, '59', 'USB'),
  (12, 'CW', 24890, 24915, '599', 'CW'), (12, 'RTTY', 24915, 24940, '599', 'RTTY'), (12, 'FT8', 24915, 24918, '-10', 'USB'), (12, 'SSB', 24940, 24990, '59', 'USB'),
  (10, 'CW', 28000, 28070, '599', 'CW'), (10, 'RTTY', 28070, 28300, '599', 'RTTY'), (10, 'FT8', 28074, 28077, '-10', 'USB'), (10, 'SSB', 28300, 29000, '59', 'USB'), (10, 'FM', 29000, 29700, '59', 'FM'),
  (6, 'CW', 50000, 50100, '599', 'CW'), (6, 'SSB', 50100, 50300, '59', 'USB'), (6, 'FT8', 50313, 50316, '-10', 'USB'), (6, 'FM', 51000, 54000, '59', 'FM'),
  (2, 'CW', 144000, 144150, '599', 'CW'), (2, 'SSB', 144150, 144400, '59', 'USB'), (2, 'FM', 144400, 148000, '59', 'FM'),
  (70, 'CW', 430000, 432100, '599', 'CW'), (70, 'SSB', 432100, 432400, '59', 'USB'), (70, 'FM', 432400, 450000, '59', 'FM');
