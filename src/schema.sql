-- Tables and columns that the opening-stock form reads and writes (PostgreSQL).

-- SQL Server's two-argument isnull, so the form's isnull(x, 0) runs unchanged.
create or replace function isnull(numeric, numeric) returns numeric
  language sql immutable as 'select coalesce($1, $2)';

create table adyears (
  yearid   varchar(10) primary key,
  yearfrom date
);

-- The key columns are double precision: the form selects by Val(...), a Double.
create table icstocktypes (
  stocktypecode double precision primary key,
  stocktypedesc varchar(50)
);

create table icloca (
  locacode double precision primary key,
  locadesc varchar(50),
  brancode integer,
  iscancel integer
);

create table icitems (
  itemcode varchar(15) primary key,
  itemdesc varchar(200),
  pkngunit varchar(50),
  packsize numeric,
  mtrspctn numeric,
  costrate numeric
);

create table WMSTran (
  brancode      integer not null,
  vochtype      varchar(10) not null,
  vochno        varchar(50) not null,
  tranno        integer not null,
  vochdate      date,
  locacode      double precision,
  itemcode      varchar(15),
  itemuniqid    varchar(100),
  pkngunit      varchar(50),
  packsize      numeric,
  mtrspctn      numeric,
  stocktypecode double precision,
  qty           numeric,
  rate          numeric,
  amount        numeric,
  discpct       numeric,
  discamnt      numeric,
  staxpct       numeric,
  staxamnt      numeric,
  commamnt2     numeric,
  amtbcomm2     numeric,
  netamnt       numeric,
  calccost      integer,
  costqty       numeric,
  costrate      numeric,
  costamnt      numeric,
  drcrtype      char(1),
  drcrsign      integer,
  drqty         numeric,
  crqty         numeric,
  dramount      numeric,
  cramount      numeric,
  stcktran      integer,
  iscancel      integer,
  primary key (brancode, vochtype, tranno, vochno)
);
