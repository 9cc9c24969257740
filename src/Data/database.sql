-- Schema of Data/database.mdb. Outside Windows the Jet/OleDb stand-in (stubs/OleDb) keeps it
-- in SQLite; the build creates the file from this text when there is none yet.
-- Column order matters: the screens read "Select *" by position.
create table vahy (id integer primary key autoincrement, popis text, comport integer, typp integer, ipadd text);
create table vazeni (id integer primary key autoincrement, dt datetime, vahy text, hmotnost double, pozn text);
create table konfigurace (nazev text primary key, hodnota text);
insert into konfigurace (nazev, hodnota) values
 ('ComPort', ''), ('sProto', '0'), ('pOrder', '0'), ('AutoSave', 'N'), ('AutoTol', '0'),
 ('OnlyStable', 'N'), ('AOdchylka', '0'), ('STSec', '0'), ('expV', 'N'), ('QRun', 'N'),
 ('QPort', '1'), ('QTime', '0'), ('defPrinter', ''), ('firma', ''), ('adresa', '');
