/*
  Helper procedures of the class generator. Open Project runs this text in the project's
  database, one batch between each pair of separators, on every open; CREATE OR ALTER lets a
  batch run again. The batch separator is the only place where the two capital letters of the
  separator stand together in this text.

  The header of a stored procedure. A procedure that the generator turns into a class carries,
  anywhere in its text (usually in a comment just before CREATE), one block:

      <WELDETO>
      REMARK: what the procedure does, on one line
      RESULT: VOID | SCALAR | RECORDSET
      PARAM @Name: description of parameter @Name, on one line (optional)
      ENUM @Name: VALUE1,VALUE2 (the values of a character parameter @Name, optional)
      </WELDETO>

  RESULT says what the generated class returns: nothing (VOID), the first column of the first
  row (SCALAR), or the rows (RECORDSET). Every parameter needs a declared default (NULL counts),
  since the generator runs a RECORDSET procedure with its defaults to read its result columns.

  spWELDETO_SPDescription_get @MSG1 OUTPUT, @MSG2 OUTPUT, @objName
    @MSG1 = 'SUCCESS' and one row (WELDETO_Remark, WELDETO_Result); otherwise @MSG1 is
    'NOTFOUND' (no such procedure), 'NOHEADER' (no header block) or 'BADRESULT' (RESULT is not
    one of the three), and @MSG2 says why, in at most 50 characters.
  dbo.spWELDETO_SPParameter_list @MSG1 OUTPUT, @MSG2 OUTPUT, @objName
    @MSG1 = 'SUCCESS' and one row per parameter in declaration order: SP_name (with @), SP_type
    (the type's name), SP_length (characters for character types, bytes otherwise, -1 for max),
    SP_default (the declared default without its quotes, or NULL when none is declared),
    SP_description and SP_enum (from the header, or empty); otherwise as above.
*/
CREATE OR ALTER PROCEDURE dbo.spWELDETO_SPDescription_get
    @MSG1 nvarchar(50) OUTPUT,
    @MSG2 nvarchar(200) OUTPUT,
    @objName nvarchar(128)
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @id int = OBJECT_ID(@objName, 'P');
    IF @id IS NULL
    BEGIN
        SELECT @MSG1 = 'NOTFOUND', @MSG2 = LEFT('No stored procedure ' + @objName, 50);
        RETURN;
    END
    DECLARE @text nvarchar(max) = OBJECT_DEFINITION(@id);
    DECLARE @s int = CHARINDEX('<WELDETO>', @text), @e int = CHARINDEX('</WELDETO>', @text);
    IF @s = 0 OR @e < @s
    BEGIN
        SELECT @MSG1 = 'NOHEADER', @MSG2 = LEFT('No header in ' + @objName, 50);
        RETURN;
    END
    DECLARE @header nvarchar(max) = REPLACE(SUBSTRING(@text, @s, @e - @s), CHAR(13), '') + CHAR(10);
    DECLARE @p int, @remark nvarchar(400) = '', @result nvarchar(100) = '';
    SET @p = CHARINDEX('REMARK:', @header);
    IF @p > 0 SET @remark = LTRIM(RTRIM(SUBSTRING(@header, @p + 7, CHARINDEX(CHAR(10), @header, @p) - @p - 7)));
    SET @p = CHARINDEX('RESULT:', @header);
    IF @p > 0 SET @result = UPPER(LTRIM(RTRIM(SUBSTRING(@header, @p + 7, CHARINDEX(CHAR(10), @header, @p) - @p - 7))));
    IF @result NOT IN ('VOID', 'SCALAR', 'RECORDSET')
    BEGIN
        SELECT @MSG1 = 'BADRESULT', @MSG2 = LEFT('Unknown result kind ' + @result, 50);
        RETURN;
    END
    SELECT @MSG1 = 'SUCCESS', @MSG2 = '';
    SELECT @remark AS WELDETO_Remark, @result AS WELDETO_Result;
END
GO
CREATE OR ALTER PROCEDURE dbo.spWELDETO_SPParameter_list
    @MSG1 nvarchar(50) OUTPUT,
    @MSG2 nvarchar(200) OUTPUT,
    @objName nvarchar(128)
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @id int = OBJECT_ID(@objName, 'P');
    IF @id IS NULL
    BEGIN
        SELECT @MSG1 = 'NOTFOUND', @MSG2 = LEFT('No stored procedure ' + @objName, 50);
        RETURN;
    END
    DECLARE @text nvarchar(max) = OBJECT_DEFINITION(@id);
    DECLARE @s int = CHARINDEX('<WELDETO>', @text), @e int = CHARINDEX('</WELDETO>', @text);
    IF @s = 0 OR @e < @s
    BEGIN
        SELECT @MSG1 = 'NOHEADER', @MSG2 = LEFT('No header in ' + @objName, 50);
        RETURN;
    END
    DECLARE @header nvarchar(max) = REPLACE(SUBSTRING(@text, @s, @e - @s), CHAR(13), '') + CHAR(10);
    -- The declarations are searched after the header and after CREATE, in declaration order.
    DECLARE @code nvarchar(max) = STUFF(@text, @s, @e - @s, REPLICATE(' ', @e - @s));
    DECLARE @list TABLE (SP_order int, SP_name sysname, SP_type sysname, SP_length int,
        SP_default nvarchar(4000), SP_description nvarchar(400), SP_enum nvarchar(400));
    DECLARE @order int, @name sysname, @type sysname, @length int, @decl nvarchar(4000),
        @default nvarchar(4000), @key nvarchar(200), @p int, @pos int = CHARINDEX('CREATE', @code);
    DECLARE params CURSOR LOCAL FAST_FORWARD FOR
        SELECT parameter_id, name, TYPE_NAME(user_type_id),
            CASE WHEN max_length = -1 THEN -1
                 WHEN TYPE_NAME(system_type_id) IN ('nchar', 'nvarchar') THEN max_length / 2
                 ELSE max_length END
        FROM sys.parameters WHERE object_id = @id AND parameter_id > 0 ORDER BY parameter_id;
    OPEN params;
    FETCH NEXT FROM params INTO @order, @name, @type, @length;
    WHILE @@FETCH_STATUS = 0
    BEGIN
        -- The declaration runs from the name to the next comma or line end.
        SET @pos = CHARINDEX(@name, @code, @pos) + LEN(@name);
        SET @decl = SUBSTRING(@code, @pos, 4000);
        SET @p = PATINDEX('%[,' + CHAR(10) + CHAR(13) + ']%', @decl + ',');
        SET @decl = LEFT(@decl, @p - 1);
        SET @default = NULL;
        IF CHARINDEX('=', @decl) > 0
        BEGIN
            SET @default = LTRIM(RTRIM(SUBSTRING(@decl, CHARINDEX('=', @decl) + 1, 4000)));
            IF @default LIKE '% OUTPUT' SET @default = RTRIM(LEFT(@default, LEN(@default) - 6));
            IF @default LIKE '% OUT' SET @default = RTRIM(LEFT(@default, LEN(@default) - 3));
            IF @default LIKE '% AS' SET @default = RTRIM(LEFT(@default, LEN(@default) - 2));
            IF @default LIKE '%)' AND @default NOT LIKE '%(%' SET @default = RTRIM(LEFT(@default, LEN(@default) - 1));
            IF @default LIKE 'N''%' SET @default = SUBSTRING(@default, 2, 4000);
            IF @default LIKE '''%''' SET @default = REPLACE(SUBSTRING(@default, 2, LEN(@default) - 2), '''''', '''');
        END
        SET @key = 'PARAM ' + @name + ':';
        SET @p = CHARINDEX(@key, @header);
        INSERT INTO @list VALUES (@order, @name, @type, @length, @default,
            CASE WHEN @p > 0 THEN LTRIM(RTRIM(SUBSTRING(@header, @p + LEN(@key), CHARINDEX(CHAR(10), @header, @p) - @p - LEN(@key)))) ELSE '' END,
            '');
        SET @key = 'ENUM ' + @name + ':';
        SET @p = CHARINDEX(@key, @header);
        IF @p > 0 UPDATE @list SET SP_enum = REPLACE(LTRIM(RTRIM(SUBSTRING(@header, @p + LEN(@key), CHARINDEX(CHAR(10), @header, @p) - @p - LEN(@key)))), ' ', '') WHERE SP_order = @order;
        FETCH NEXT FROM params INTO @order, @name, @type, @length;
    END
    CLOSE params;
    DEALLOCATE params;
    SELECT @MSG1 = 'SUCCESS', @MSG2 = '';
    SELECT SP_name, SP_type, SP_length, SP_default, SP_description, SP_enum FROM @list ORDER BY SP_order;
END
GO
