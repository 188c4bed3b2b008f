-- Error tracking database (error_tracking.mdb in the user's documents), laid by the installer.
-- Column order matters: Errortrackingsystem.vb reads rows by index. Text compares without case, as in Jet.
CREATE TABLE table_Errorlist (
  ID INTEGER PRIMARY KEY AUTOINCREMENT,
  FromFile TEXT COLLATE NOCASE,
  ToFile TEXT COLLATE NOCASE,
  Attempt INTEGER DEFAULT 0,
  Failure INTEGER DEFAULT 0,
  Success INTEGER DEFAULT 0,
  Handlederror TEXT COLLATE NOCASE DEFAULT ''
);
