/*
 * Stand-in for the Windows name of the psqlODBC driver. Debian's driver names itself
 * psqlodbcw.so, and the program knows PostgreSQL only by "PSQL" in the driver's name. This
 * library is linked to psqlodbcw.so, so unixODBC finds every other entry point there; it
 * defines only SQLGetInfo and SQLGetInfoW, hands each call on to the driver, and answers
 * SQL_DRIVER_NAME with PSQLODBC35W.DLL, the name the same driver has on Windows.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <sql.h>
#include <sqlext.h>

static const char NAME[] = "PSQLODBC35W.DLL";

SQLRETURN SQL_API SQLGetInfo(SQLHDBC hdbc, SQLUSMALLINT type, SQLPOINTER value, SQLSMALLINT size, SQLSMALLINT *length)
{
    SQLRETURN (*next)(SQLHDBC, SQLUSMALLINT, SQLPOINTER, SQLSMALLINT, SQLSMALLINT *) = dlsym(RTLD_NEXT, "SQLGetInfo");
    SQLRETURN ret = next(hdbc, type, value, size, length);
    if (type != SQL_DRIVER_NAME || !SQL_SUCCEEDED(ret))
        return ret;
    if (value != NULL && size > 0) {
        strncpy(value, NAME, size);
        ((char *)value)[size - 1] = '\0';
    }
    if (length != NULL)
        *length = sizeof NAME - 1;
    return size > (SQLSMALLINT)(sizeof NAME - 1) ? SQL_SUCCESS : SQL_SUCCESS_WITH_INFO;
}

SQLRETURN SQL_API SQLGetInfoW(SQLHDBC hdbc, SQLUSMALLINT type, SQLPOINTER value, SQLSMALLINT size, SQLSMALLINT *length)
{
    SQLRETURN (*next)(SQLHDBC, SQLUSMALLINT, SQLPOINTER, SQLSMALLINT, SQLSMALLINT *) = dlsym(RTLD_NEXT, "SQLGetInfoW");
    SQLRETURN ret = next(hdbc, type, value, size, length);
    if (type != SQL_DRIVER_NAME || !SQL_SUCCEEDED(ret))
        return ret;
    /* size and *length count bytes; the characters are two-byte SQLWCHARs. */
    SQLSMALLINT room = size / sizeof(SQLWCHAR);
    SQLSMALLINT i;
    for (i = 0; value != NULL && i < room - 1 && NAME[i] != '\0'; i++)
        ((SQLWCHAR *)value)[i] = NAME[i];
    if (value != NULL && room > 0)
        ((SQLWCHAR *)value)[i] = 0;
    if (length != NULL)
        *length = (sizeof NAME - 1) * sizeof(SQLWCHAR);
    return room > (SQLSMALLINT)(sizeof NAME - 1) ? SQL_SUCCESS : SQL_SUCCESS_WITH_INFO;
}
