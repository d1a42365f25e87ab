create table glprojects (projcode varchar(20) primary key, projdesc varchar(60));
create table icitems (itemcode varchar(20) primary key, itemdesc varchar(60));
create table icitemgroup (itemgroup varchar(20) primary key, groupdesc varchar(60));
create table icitemtype (itemtype varchar(20) primary key, typedesc varchar(60));
create table icitemctrl (ctrlcode varchar(20) primary key, ctrldesc varchar(60));
