CREATE TABLE Table1 (AccName TEXT, AccPass TEXT, Popserver TEXT, Popport TEXT, EnableSSL TEXT, EnableTLS TEXT, Custom1 TEXT, Custom2 TEXT, Custom3 TEXT);
