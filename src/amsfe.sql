-- The application database of a new install: amsfe.db beside amsfe.exe.
CREATE TABLE emails(folder TEXT NOT NULL);
CREATE TABLE macros(name TEXT NOT NULL, text TEXT NOT NULL DEFAULT '', category TEXT NOT NULL, preset TEXT NOT NULL DEFAULT 'N');
CREATE TABLE smtps(server TEXT NOT NULL, port INTEGER NOT NULL, protocol TEXT NOT NULL, auth TEXT NOT NULL,
  user TEXT, passwd TEXT, dname TEXT, email TEXT NOT NULL, receiptname TEXT, receiptemail TEXT,
  sendername TEXT, senderemail TEXT, replyname TEXT, replyemail TEXT);
CREATE TABLE proxies(server TEXT NOT NULL, port INTEGER NOT NULL, protocol TEXT NOT NULL DEFAULT '', auth TEXT NOT NULL,
  user TEXT NOT NULL DEFAULT '', passwd TEXT);
CREATE TABLE queuelog(sn INTEGER PRIMARY KEY, plantime TEXT, starttime TEXT, endtime TEXT, account TEXT, subject TEXT,
  file TEXT, state TEXT, reason TEXT, times INTEGER NOT NULL DEFAULT 0, obofailed TEXT);
CREATE TABLE settings(name TEXT PRIMARY KEY, value TEXT);
INSERT INTO macros(name, text, category, preset) VALUES
  ('First Name of Recipient', 'John', 'R', 'Y'),
  ('Last Name of Recipient', 'Smith', 'R', 'Y'),
  ('Full Name of Recipient', 'John Smith', 'R', 'Y'),
  ('Email Address of Recipient', 'john.smith@example.com', 'R', 'Y'),
  ('Long Date', 'Tuesday, December 15, 2026', 'S', 'Y'),
  ('Short Date', '12/15/2026', 'S', 'Y'),
  ('Long Time', '9:30:00 AM', 'S', 'Y'),
  ('Short Time', '9:30 AM', 'S', 'Y'),
  ('Long Date Time', 'Tuesday, December 15, 2026 9:30:00 AM', 'S', 'Y'),
  ('Short Date Time', '12/15/2026 9:30 AM', 'S', 'Y'),
  ('My First Name', '', 'M', 'N'),
  ('My Last Name', '', 'M', 'N'),
  ('My Full Name', '', 'M', 'N'),
  ('My Email Address', '', 'M', 'N');
INSERT INTO settings(name, value) VALUES
  ('START_POS', 'N'), ('USE_PROXY', 'N'), ('DEFAULT_FONT', 'Verdana'), ('DEFAULT_SIZE', '10'),
  ('CC_ME', 'N'), ('TRY_TIMES', '0'), ('TRY_INTERVAL', '60'), ('OBO_INTERVAL', '26');
