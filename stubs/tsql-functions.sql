-- Stand-in for SQL Server: the two T-SQL functions the report's query uses, for PostgreSQL.
-- isnull(a, b) is coalesce; len(text) is the length without trailing spaces.
create or replace function isnull(anycompatible, anycompatible) returns anycompatible
  language sql immutable as 'select coalesce($1, $2)';
create or replace function len(text) returns integer
  language sql immutable as 'select length(rtrim($1))';
