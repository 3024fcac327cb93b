Placeholder for BmpAnimScrPlugin.sc, the phone's bitmap animation screensaver plug-in.
The real plug-in comes with the phone's software and can't be had here; Easy ScreenSaver Creator
packs this file into the .sis in its place.
