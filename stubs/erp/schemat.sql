-- Stand-in for the ERP's company database on PostgreSQL: the tables and columns that the program
-- and the ERP stand-in read, in their plainest form, with the ERP's built-in records, and the
-- functions and operator that let the program's T-SQL run here. Running it again resets the data.
set client_min_messages = warning;
drop schema if exists cdn cascade;
drop schema if exists dbo cascade;
create schema cdn;
create schema dbo;

-- T-SQL compatibility: ISNULL, GETDATE() and + on strings.
create or replace function public.isnull(anyelement, anyelement) returns anyelement
  language sql immutable as 'select coalesce($1, $2)';
create or replace function public.getdate() returns timestamp
  language sql stable as 'select localtimestamp';
create or replace function public.jk_dodaj_tekst(text, text) returns text
  language sql immutable strict as 'select $1 || $2';
do $$ begin
  if not exists (select from pg_operator where oprname = '+' and oprleft = 'text'::regtype and oprright = 'text'::regtype) then
    create operator public.+ (leftarg = text, rightarg = text, function = public.jk_dodaj_tekst);
  end if;
end $$;

create table cdn.Towary (Twr_TwrId serial primary key, Twr_Kod varchar(50) not null default '',
  Twr_Nazwa varchar(255) not null default '', Twr_EAN varchar(50) not null default '',
  Twr_KodDostawcy varchar(50) not null default '', Twr_NumerKat varchar(50) not null default '',
  Twr_TwCNumer int not null default 1);
create table cdn.TwrCeny (TwC_TwCId serial primary key, TwC_TwrID int not null, TwC_TwCNumer int not null,
  TwC_Wartosc numeric(15,2) not null default 0);
-- The product's additional codes, and its stock movements per warehouse and date.
create table cdn.TwrKody (TwK_TwKId serial primary key, TwK_TwrID int not null, TwK_Kod varchar(50) not null);
create table cdn.TwrZasoby (TwZ_TwZId serial primary key, TwZ_TwrID int not null, TwZ_MagID int not null,
  TwZ_Data date not null default current_date, TwZ_Ilosc numeric(15,4) not null);
create table cdn.Magazyny (Mag_MagID serial primary key, Mag_Symbol varchar(20) not null);

create table cdn.Kontrahenci (Knt_KntId serial primary key, Knt_Kod varchar(50) not null default '',
  Knt_NIP varchar(50) not null default '', Knt_NipKraj varchar(2) not null default '',
  Knt_Nazwa1 varchar(255) not null default '', Knt_Nazwa2 varchar(255) not null default '',
  Knt_Nazwa3 varchar(255) not null default '', Knt_KodPocztowy varchar(255) not null default '',
  Knt_Miasto varchar(255) not null default '', Knt_Ulica varchar(255) not null default '',
  Knt_NrDomu varchar(255) not null default '', Knt_NrLokalu varchar(255) not null default '');
create table cdn.DefAtrybuty (DeA_DeAId serial primary key, DeA_Kod varchar(50) not null, DeA_Typ int not null default 1);
create table cdn.KntAtrybuty (KnA_KnAId serial primary key, KnA_DeAId int not null, KnA_PodmiotId int not null,
  KnA_PodmiotTyp int not null default 1, KnA_WartoscTxt varchar(255) not null default '');
create table cdn.SchematPlatnosci (SPL_SPLId serial primary key, SPL_PodmiotID int not null,
  SPL_PodmiotTyp int not null, SPL_RachunekNr0 varchar(50) not null);

create table cdn.DokDefinicje (DDf_DDfID serial primary key, DDf_Symbol varchar(20) not null, DDf_Nazwa varchar(100) not null default '');
create table cdn.FormyPlatnosci (FPl_FPlId serial primary key, FPl_Nazwa varchar(50) not null);

create table cdn.Pracidx (Pra_PraId serial primary key, Pra_Kod varchar(50) not null default '',
  Pra_Nazwisko varchar(100) not null default '', Pra_Imie1 varchar(50) not null default '');
create table cdn.PracEtaty (PRE_PreId serial primary key, PRE_PraId int not null, PRE_Kod varchar(50) not null default '',
  PRE_Nazwisko varchar(100) not null default '', PRE_Imie1 varchar(50) not null default '',
  PRE_DataOd date not null default current_date, PRE_DataDo date not null default '2999-12-31');

-- Sales documents with their positions, attributes and payments.
create table cdn.TraNag (TrN_TrNID serial primary key, TrN_Rodzaj int not null, TrN_TypDokumentu int not null,
  TrN_DDfId int, TrN_NumerNr int, TrN_NumerPelny varchar(50), TrN_DataDok date, TrN_PodID int,
  TrN_FPlId int, TrN_MagZrdId int, TrN_Bufor int not null default 1, TrN_TypNB int, TrN_OdbID int);
create table cdn.TraElem (TrE_TrEID serial primary key, TrE_TrNId int not null, TrE_Lp int not null,
  TrE_TwrId int not null, TrE_Ilosc numeric(15,4) not null, TrE_Cena numeric(15,2) not null);
create table cdn.DokAtrybuty (DAt_DAtID serial primary key, DAt_TrNID int not null, DAt_Kod varchar(50) not null,
  DAt_WartoscTxt varchar(255) not null default '');
create table cdn.BnkZdarzenia (BZd_BZdID serial primary key, BZd_TrNID int not null, BZd_FPlId int,
  BZd_Kwota numeric(15,2) not null);

-- Bank accounts, cash/bank reports and their entries.
create table cdn.BnkRachunki (BRa_BRaID serial primary key, BRa_Symbol varchar(50) not null default '',
  BRa_RachunekNr varchar(50) not null);
create table cdn.BnkRaporty (BRp_BRpID serial primary key, BRp_BRaID int, BRp_NumerNr int, BRp_NumerPelny varchar(50),
  BRp_NumerObcy varchar(50), BRp_DataDok date, BRp_DataZam date, BRp_Zamkniety int not null default 0);
create table cdn.BnkZapisy (BZp_BZpID serial primary key, BZp_BRpID int not null, BZp_BRaID int, BZp_DDfId int,
  BZp_DataDok date, BZp_PodmiotTyp int, BZp_PodmiotID int, BZp_RachunekNr varchar(50), BZp_Opis varchar(1024),
  BZp_Kierunek int, BZp_Kwota numeric(15,2));

-- The ERP's built-in records that the program's defaults name.
-- Counterparty 1, the first row.
insert into cdn.Kontrahenci (Knt_Kod, Knt_Nazwa1) values ('!NIEOKREŚLONY!', '!NIEOKREŚLONY!');
insert into cdn.DokDefinicje (DDf_Symbol, DDf_Nazwa) values ('PA', 'Paragon'), ('FA', 'Faktura sprzedaży'),
  ('KP', 'Kasa przyjmie'), ('KW', 'Kasa wyda');
insert into cdn.FormyPlatnosci (FPl_Nazwa) values ('Gotówka'), ('Karta'), ('Przelew');
insert into cdn.Magazyny (Mag_Symbol) values ('MAGAZYN');
insert into cdn.DefAtrybuty (DeA_Kod) values ('Nr_Samochodu');
