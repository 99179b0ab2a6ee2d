-- The one control row and the MASTER user (password MASTERPWD). pwd, drights and mrights are what
-- EncryptPassword("MASTERPWD","E") (key "CITY PARKI") and EncryptSecurityLevel("E","Y",987/654,"MASTER")
-- give under Mono (Chr/Asc on code page 1252).
set client_encoding = 'UTF8';

insert into control (compname1, address, address1, tel, comptel, email, tin, backupdrive,
    finyear, fyearfrom, fyearto, currdate, banklock, defaultbank,
    printdest, parkingmode, exitprinting, busparking, vehnomandatory, advimagecap, gracetime,
    wextnd, ctr, nextcompactdate, lastbackup)
values ('CITY PARKING LTD', '12 STATION ROAD', 'CITY CENTRE', '0000 000000', '', '', '', 'C',
    2026, '04/01/2026', '03/31/2027', '04/01/2026', '04/01/2026', 0,
    1, 0, 'Y', 'N', 'N', 'N', 10,
    'N', 0, '04/01/2026', '04/01/2026');

insert into users (username, pwd, drights, mrights) values ('MASTER', '‘Œª±j¨˜±˜', '¯¢³', '¬Ÿ°');
