/*
 * Stand-in for the Windows DLL members the programs declare: from kernel32 RtlMoveMemory, lstrlenA
 * and the INI file calls GetPrivateProfileString, WritePrivateProfileString, GetPrivateProfileInt;
 * from OleAut32 SysAllocStringByteLen, SysStringByteLen, SysFreeString. Built into libWin32.so, to
 * which the programs' dllmap lines send kernel32, kernel32.dll and oleaut32.dll.
 * Strings arrive as Mono marshals ANSI/Auto strings off Windows (UTF-8, NUL-terminated).
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Length is the declared UInteger (32 bits); the addresses come as IntPtr or pinned arrays. */
void RtlMoveMemory(void *dst, const void *src, unsigned int len)
{
	memmove(dst, src, len);
}

int lstrlenA(const char *s)
{
	return s ? (int)strlen(s) : 0;
}

/* A BSTR: malloc(4 + bytes + 2), the byte count in the first 4 bytes, the pointer is the block + 4,
 * two zero bytes after the text; Mono's Marshal.FreeBSTR frees it the same way as SysFreeString. */
char *SysAllocStringByteLen(const char *s, unsigned int len)
{
	char *b = malloc(4 + (size_t)len + 2);

	if (!b)
		return NULL;
	memcpy(b, &len, 4);
	if (s)
		memcpy(b + 4, s, len);
	b[4 + len] = b[5 + len] = 0;
	return b + 4;
}

unsigned int SysStringByteLen(const char *p)
{
	uint32_t len = 0;

	if (p)
		memcpy(&len, p - 4, 4);
	return len;
}

/* Void on Windows; the callers declare an Integer result and test it for >= 0. */
int SysFreeString(char *p)
{
	if (p)
		free(p - 4);
	return 0;
}

/* INI files: "[section]" lines and "key=value" lines, names compared without case, spaces around
 * names and values ignored, lines ending in CR LF or LF. A '\' in the path is read as '/', and a
 * relative path is taken from the working directory. */

static char *ini_path(const char *file)
{
	char *p = strdup(file), *q;

	for (q = p; *q; q++)
		if (*q == '\\')
			*q = '/';
	return p;
}

/* The whole file, NUL-terminated; NULL when it can't be read. */
static char *ini_load(const char *file, size_t *n)
{
	char *path = ini_path(file), *b = NULL;
	FILE *f = fopen(path, "rb");
	long len;

	free(path);
	if (!f)
		return NULL;
	if (fseek(f, 0, SEEK_END) == 0 && (len = ftell(f)) >= 0 && fseek(f, 0, SEEK_SET) == 0 &&
	    (b = malloc(len + 1)) != NULL) {
		*n = fread(b, 1, len, f);
		b[*n] = 0;
	}
	fclose(f);
	return b;
}

static int is_space(char c)
{
	return c == ' ' || c == '\t';
}

/* Trims [*s, *e) of spaces and compares it with name, without case. */
static int ini_match(const char **s, const char **e, const char *name)
{
	while (*s < *e && is_space(**s))
		(*s)++;
	while (*e > *s && is_space((*e)[-1]))
		(*e)--;
	return name && strlen(name) == (size_t)(*e - *s) && strncasecmp(*s, name, *e - *s) == 0;
}

struct ini_hit {
	long sec;	/* offset of the section's line, -1 when there is none */
	long ins;	/* end of the section's last non-blank line: where a new key goes */
	long ks;	/* offset of the key's line, -1 when there is none */
	const char *v;	/* the key's value and its length */
	size_t vn;
};

/* Looks for key in the first section of that name. */
static void ini_find(const char *b, size_t n, const char *sec, const char *key, struct ini_hit *h)
{
	size_t p, e, le;
	int in = 0;

	h->sec = h->ins = h->ks = -1;
	for (p = 0; p < n; p = e) {
		const char *s = b + p, *t, *eq;

		for (e = p; e < n && b[e] != '\n'; e++)
			;
		le = e;
		if (e < n)
			e++;
		if (le > p && b[le - 1] == '\r')
			le--;
		while (s < b + le && is_space(*s))
			s++;
		if (s < b + le && *s == '[') {
			if (in)
				break;
			for (t = s + 1; t < b + le && *t != ']'; t++)
				;
			s++;
			if (ini_match(&s, &t, sec)) {
				in = 1;
				h->sec = p;
				h->ins = e;
			}
			continue;
		}
		if (!in || s == b + le)
			continue;
		h->ins = e;
		eq = memchr(s, '=', b + le - s);
		if (!eq || h->ks >= 0)
			continue;
		t = eq;
		if (ini_match(&s, &t, key)) {
			s = eq + 1;
			t = b + le;
			ini_match(&s, &t, NULL);
			h->ks = p;
			h->v = s;
			h->vn = t - s;
		}
	}
}

int GetPrivateProfileString(const char *sec, const char *key, const char *def, char *out, int size,
			    const char *file)
{
	size_t n = 0, vn;
	char *b = ini_load(file, &n);
	const char *v = def ? def : "";
	struct ini_hit h;

	vn = strlen(v);
	if (b) {
		ini_find(b, n, sec, key, &h);
		if (h.ks >= 0) {
			v = h.v;
			vn = h.vn;
		}
	}
	if (size <= 0) {
		free(b);
		return 0;
	}
	if (vn > (size_t)size - 1)
		vn = size - 1;
	memcpy(out, v, vn);
	out[vn] = 0;
	free(b);
	return (int)vn;
}

int GetPrivateProfileInt(const char *sec, const char *key, int def, const char *file)
{
	size_t n = 0;
	char *b = ini_load(file, &n);
	struct ini_hit h;
	int r = def;

	if (b) {
		ini_find(b, n, sec, key, &h);
		if (h.ks >= 0)
			r = (int)strtol(h.v, NULL, 10);
		free(b);
	}
	return r;
}

/* Replaces the key's value, or adds the key at the end of its section, or the section at the end
 * of the file (made when missing). TRUE when the file was written. */
int WritePrivateProfileString(const char *sec, const char *key, const char *val, const char *file)
{
	size_t n = 0, head, tail;
	char *b = ini_load(file, &n), *path, *line;
	const char *nl;
	struct ini_hit h;
	FILE *f;
	int ok;

	if (!b)
		b = calloc(1, 1);
	ini_find(b, n, sec, key, &h);
	head = tail = h.sec >= 0 ? (size_t)h.ins : n;
	nl = head > 0 && b[head - 1] != '\n' ? "\r\n" : "";
	line = malloc(strlen(sec) + strlen(key) + strlen(val) + 16);
	if (h.ks >= 0) {
		head = h.v - b;
		tail = head + h.vn;
		strcpy(line, val);
	} else if (h.sec >= 0)
		sprintf(line, "%s%s=%s\r\n", nl, key, val);
	else
		sprintf(line, "%s[%s]\r\n%s=%s\r\n", nl, sec, key, val);
	path = ini_path(file);
	f = fopen(path, "wb");
	ok = f && fwrite(b, 1, head, f) == head && fputs(line, f) >= 0 &&
	     fwrite(b + tail, 1, n - tail, f) == n - tail;
	if (f && fclose(f) != 0)
		ok = 0;
	free(path);
	free(line);
	free(b);
	return ok;
}
