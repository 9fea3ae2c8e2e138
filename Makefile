# Builds the stand-ins of the Windows DLLs, then runs the tests or the program with stubs/ on the
# paths, in a UTS namespace of its own whose domain name is DOMAIN (empty: in no domain). Mono's
# own config maps kernel32.dll into the running process, so that stand-in is preloaded.
DOMAIN =
DLLS = stubs/kernel32.dll stubs/netapi32.dll
IN_DOMAIN = PATH="$(CURDIR)/stubs:$(PATH)" LD_LIBRARY_PATH="$(CURDIR)/stubs" \
	LD_PRELOAD="$(CURDIR)/stubs/kernel32.dll" \
	unshare --uts sh -c 'domainname "$(DOMAIN)" && exec "$$@"' sh

stubs/%.dll: stubs/%.c
	gcc -shared -fPIC -o $@ $<

# The tests keep their settings in a registry under a HOME of their own.
test: $(DLLS)
	dotnet build tests
	mkdir -p tests/bin/home
	HOME="$(CURDIR)/tests/bin/home" $(IN_DOMAIN) xvfb-run -a dotnet test --no-build tests

run: $(DLLS)
	dotnet build src
	$(IN_DOMAIN) mono src/bin/Debug/net48/App.exe

.PHONY: test run
